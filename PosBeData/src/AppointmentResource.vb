''' -----------------------------------------------------------------------------
''' Project: PosBeData
''' Class:   AppointmentResource
''' -----------------------------------------------------------------------------
''' <summary>
''' The AppointmentResource class.
''' </summary>
''' -----------------------------------------------------------------------------

Public Class AppointmentResource
  Inherits GalriVik.BaseBizDataObject

#Region " Class Data "

  ''' <summary>
  ''' Identifies the dto this object was last loaded from or written to; LoadDataFromDto copies it
  ''' in, GetDto copies it out, and GetClone gives the copy a fresh value so the clone is not
  ''' matched to the source's dto.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Holds the dto most recently passed to LoadDataFromDto or created by GetDto; each of those
  ''' calls replaces it before the child dto step runs.
  ''' </summary>
  Private m_Dto As PosCommon.dtoAppointmentResource
  ''' <summary>
  ''' Current values, read and written through the public properties; the two snapshot sets below
  ''' are copied from these.
  ''' </summary>
  Private m_Appointment_Resources_ID As Nullable(Of Decimal)
  Private m_Resource_ID As Nullable(Of Decimal)
  Private m_Resource_Name_TX As String
  Private m_Color_ID As Nullable(Of Decimal)
  Private m_CustomField1_TX As String
  Private m_Mod_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Activ_YN As String

  ''' <summary>
  ''' Snapshot taken by BeginEdit and written back by CancelEdit; it is separate from the Org set,
  ''' so cancelling an edit does not touch the Original* values.
  ''' </summary>
  Private m_OldAppointment_Resources_ID As Nullable(Of Decimal)
  Private m_OldResource_ID As Nullable(Of Decimal)
  Private m_OldResource_Name_TX As String
  Private m_OldColor_ID As Nullable(Of Decimal)
  Private m_OldCustomField1_TX As String
  Private m_OldMod_DT As Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldCreat_BY As String
  Private m_OldCreat_DT As Nullable(Of DateTime)
  Private m_OldActiv_YN As String

  ''' <summary>
  ''' Baseline set by AcceptChanges and exposed through the Original* properties; these stay Nothing
  ''' until AcceptChanges first runs, including after the field-by-field constructor.
  ''' </summary>
  Private m_OrgAppointment_Resources_ID As Nullable(Of Decimal)
  Private m_OrgResource_ID As Nullable(Of Decimal)
  Private m_OrgResource_Name_TX As String
  Private m_OrgColor_ID As Nullable(Of Decimal)
  Private m_OrgCustomField1_TX As String
  Private m_OrgMod_DT As Nullable(Of DateTime)
  Private m_OrgMod_BY As String
  Private m_OrgCreat_BY As String
  Private m_OrgCreat_DT As Nullable(Of DateTime)
  Private m_OrgActiv_YN As String


  ''' <summary>
  ''' Friend field, so code in the same assembly can set it directly without going through
  ''' ParentList; CancelEdit uses it to remove an unsaved new object from its list.
  ''' </summary>
  Friend m_ParentList As AppointmentResourceCollection

#End Region  'Class Data

#Region " New "

  Public Sub New()
    Me.LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the fields directly rather than through the properties, so no change notifications
  ''' fire, LoadNew is not called, and neither the Old nor the Org snapshots are filled.
  ''' </summary>
  Public Sub New( _
   ByVal nAppointment_Resources_ID As Nullable(Of Decimal), _
   ByVal nResource_ID As Nullable(Of Decimal), _
   ByVal nResource_Name_TX As String, _
   ByVal nColor_ID As Nullable(Of Decimal), _
   ByVal nCustomField1_TX As String, _
   ByVal nMod_DT As Nullable(Of DateTime), _
   ByVal nMod_BY As String, _
   ByVal nCreat_BY As String, _
   ByVal nCreat_DT As Nullable(Of DateTime), _
   ByVal nActiv_YN As String)

    m_Appointment_Resources_ID = nAppointment_Resources_ID
    m_Resource_ID = nResource_ID
    m_Resource_Name_TX = nResource_Name_TX
    m_Color_ID = nColor_ID
    m_CustomField1_TX = nCustomField1_TX
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Creat_BY = nCreat_BY
    m_Creat_DT = nCreat_DT
    m_Activ_YN = nActiv_YN

  End Sub

#End Region 'New

#Region " ParentList "

  Public Property ParentList() As AppointmentResourceCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As AppointmentResourceCollection)
      m_ParentList = value
    End Set
  End Property

#End Region 'ParentList

#Region " AcceptChanges "

  ''' <summary>
  ''' Makes the current values the new baseline for the Original* properties before the base class
  ''' handles its own state; after this call each Original* property equals its current property.
  ''' </summary>
  Public Overrides Sub AcceptChanges()

    m_OrgAppointment_Resources_ID = m_Appointment_Resources_ID
    m_OrgResource_ID = m_Resource_ID
    m_OrgResource_Name_TX = m_Resource_Name_TX
    m_OrgColor_ID = m_Color_ID
    m_OrgCustomField1_TX = m_CustomField1_TX
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgCreat_BY = m_Creat_BY
    m_OrgCreat_DT = m_Creat_DT
    m_OrgActiv_YN = m_Activ_YN

    MyBase.AcceptChanges()
  End Sub

#End Region 'AcceptChanges

#Region " BeginEdit "

  ''' <summary>
  ''' Only the first call of an edit session takes the snapshot; a second BeginEdit before
  ''' CancelEdit or the end of the edit keeps the earlier values, so a cancel returns to the state
  ''' before the first call.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      'Save the current values
      m_OldAppointment_Resources_ID = m_Appointment_Resources_ID
      m_OldResource_ID = m_Resource_ID
      m_OldResource_Name_TX = m_Resource_Name_TX
      m_OldColor_ID = m_Color_ID
      m_OldCustomField1_TX = m_CustomField1_TX
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldCreat_BY = m_Creat_BY
      m_OldCreat_DT = m_Creat_DT
      m_OldActiv_YN = m_Activ_YN
    End If
    ' Set after the snapshot, so the guard above skips any nested call.
    m_Editing = True
  End Sub

#End Region 'BeginEdit

#Region " CancelEdit "

  ''' <summary>
  ''' Rolls back to the BeginEdit snapshot and closes the edit session.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      'Restore the saved values
      m_Appointment_Resources_ID = m_OldAppointment_Resources_ID
      m_Resource_ID = m_OldResource_ID
      m_Resource_Name_TX = m_OldResource_Name_TX
      m_Color_ID = m_OldColor_ID
      m_CustomField1_TX = m_OldCustomField1_TX
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Creat_BY = m_OldCreat_BY
      m_Creat_DT = m_OldCreat_DT
      m_Activ_YN = m_OldActiv_YN
    End If

    ' This test sits outside the m_Editing check, so an object still flagged new is removed from
    ' its parent list on any CancelEdit call, even without a prior BeginEdit; VB's And evaluates
    ' both sides, which is harmless here because the null test cannot throw.
    If m_NewObject And Not m_ParentList Is Nothing Then
      m_ParentList.Remove(Me)
    End If

    m_Editing = False
  End Sub

#End Region 'CancelEdit

#Region " Properties "

  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' Each Nullable setter below follows one pattern: it stores and raises NotifyPropertyChanged
  ''' only for null to value, value to null, or value to a different value; null to null and equal
  ''' values do nothing.
  ''' </summary>
  Public Property Appointment_Resources_ID() As Nullable(Of Decimal)
    Get
      If Not m_Appointment_Resources_ID.HasValue Then
        Return Nothing
      Else
        Return m_Appointment_Resources_ID.Value
      End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Appointment_Resources_ID.HasValue Then
        m_Appointment_Resources_ID = value
        NotifyPropertyChanged("Appointment_Resources_ID")
      ElseIf m_Appointment_Resources_ID.HasValue And Not value.HasValue Then
        m_Appointment_Resources_ID = value
        NotifyPropertyChanged("Appointment_Resources_ID")
      ElseIf value.HasValue AndAlso m_Appointment_Resources_ID.HasValue AndAlso Not value.Equals(m_Appointment_Resources_ID) Then
        m_Appointment_Resources_ID = value
        NotifyPropertyChanged("Appointment_Resources_ID")
      End If
    End Set
  End Property

  Public Property Resource_ID() As Nullable(Of Decimal)
    Get
      If Not m_Resource_ID.HasValue Then
        Return Nothing
      Else
        Return m_Resource_ID.Value
      End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Resource_ID.HasValue Then
        m_Resource_ID = value
        NotifyPropertyChanged("Resource_ID")
      ElseIf m_Resource_ID.HasValue And Not value.HasValue Then
        m_Resource_ID = value
        NotifyPropertyChanged("Resource_ID")
      ElseIf value.HasValue AndAlso m_Resource_ID.HasValue AndAlso Not value.Equals(m_Resource_ID) Then
        m_Resource_ID = value
        NotifyPropertyChanged("Resource_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The string setters treat Nothing and "" as the same empty state: setting "" over Nothing
  ''' stores nothing and raises nothing, so the field keeps Nothing.
  ''' </summary>
  Public Property Resource_Name_TX() As String
    Get
      Return m_Resource_Name_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Resource_Name_TX) Then
        m_Resource_Name_TX = value
        NotifyPropertyChanged("Resource_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Resource_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Resource_Name_TX = value
        NotifyPropertyChanged("Resource_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso _
         Not String.IsNullOrEmpty(m_Resource_Name_TX) AndAlso _
         Not value.Equals(m_Resource_Name_TX) Then
        ' String.Equals here is an ordinal, case-sensitive comparison, so "Chair" to "chair"
        ' counts as a change and notifies.
        m_Resource_Name_TX = value
        NotifyPropertyChanged("Resource_Name_TX")
      End If
    End Set
  End Property

  Public Property Color_ID() As Nullable(Of Decimal)
    Get
      If Not m_Color_ID.HasValue Then
        Return Nothing
      Else
        Return m_Color_ID.Value
      End If
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Color_ID.HasValue Then
        m_Color_ID = value
        NotifyPropertyChanged("Color_ID")
      ElseIf m_Color_ID.HasValue And Not value.HasValue Then
        m_Color_ID = value
        NotifyPropertyChanged("Color_ID")
      ElseIf value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not value.Equals(m_Color_ID) Then
        m_Color_ID = value
        NotifyPropertyChanged("Color_ID")
      End If
    End Set
  End Property

  Public Property CustomField1_TX() As String
    Get
      Return m_CustomField1_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CustomField1_TX) Then
        m_CustomField1_TX = value
        NotifyPropertyChanged("CustomField1_TX")
      ElseIf Not String.IsNullOrEmpty(m_CustomField1_TX) And String.IsNullOrEmpty(value) Then
        m_CustomField1_TX = value
        NotifyPropertyChanged("CustomField1_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso _
         Not String.IsNullOrEmpty(m_CustomField1_TX) AndAlso _
         Not value.Equals(m_CustomField1_TX) Then
        m_CustomField1_TX = value
        NotifyPropertyChanged("CustomField1_TX")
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
    Set(ByVal value As Nullable(Of DateTime))
      If value.HasValue And Not m_Mod_DT.HasValue Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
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
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso _
         Not String.IsNullOrEmpty(m_Mod_BY) AndAlso _
         Not value.Equals(m_Mod_BY) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso _
         Not String.IsNullOrEmpty(m_Creat_BY) AndAlso _
         Not value.Equals(m_Creat_BY) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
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
    Set(ByVal value As Nullable(Of DateTime))
      If value.HasValue And Not m_Creat_DT.HasValue Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso _
         Not String.IsNullOrEmpty(m_Activ_YN) AndAlso _
         Not value.Equals(m_Activ_YN) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The Original* properties return the AcceptChanges baseline; callers can compare them with the
  ''' current properties to see which fields changed since the last accept or load.
  ''' </summary>
  Public ReadOnly Property OriginalAppointment_Resources_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgAppointment_Resources_ID
    End Get
  End Property

  Public ReadOnly Property OriginalResource_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgResource_ID
    End Get
  End Property

  Public ReadOnly Property OriginalResource_Name_TX() As String
    Get
      Return m_OrgResource_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgColor_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCustomField1_TX() As String
    Get
      Return m_OrgCustomField1_TX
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

  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property

  ''' <summary>
  ''' Returns the key boxed as Object: a Nullable with no value boxes to Nothing, and one with a
  ''' value boxes to a plain Decimal.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Me.Appointment_Resources_ID
    End Get
  End Property

#End Region  'Properties

#Region " LoadDataFromDto "

  ''' <summary>
  ''' Loads the dto and also accepts its values as the new baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoAppointmentResource)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Values pass through the property setters, so the same change rules apply: equal values raise
  ''' no notification, and an empty dto string does not overwrite a Nothing field. A Nothing dto
  ''' throws when its first member is read, after StartDataLoad has already run.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoAppointmentResource, ByVal Accept As Boolean)
    Me.StartDataLoad()
    ' Stored before any field is copied, so m_Dto already points at this dto when
    ' LoadDataInChildDtos runs.
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.Appointment_Resources_ID = dto.Appointment_Resources_ID
    Me.Resource_ID = dto.Resource_ID
    Me.Resource_Name_TX = dto.Resource_Name_TX
    Me.Color_ID = dto.Color_ID
    Me.CustomField1_TX = dto.CustomField1_TX
    Me.Mod_DT = dto.Mod_DT
    Me.Mod_BY = dto.Mod_BY
    Me.Creat_BY = dto.Creat_BY
    Me.Creat_DT = dto.Creat_DT
    Me.Activ_YN = dto.Activ_YN
    Me.EndDataLoad()
    ' When Accept is False, the Original* values keep their previous baseline, so the object can
    ' show the loaded values as changes against it.
    If Accept Then
      Me.AcceptChanges()
    End If

    ' Runs after AcceptChanges, so any baseline set by that call already covers this object's own
    ' fields before the children are loaded.
    LoadDataInChildDtos()

  End Sub

#End Region 'LoadDataFromDto

#Region " GetDto "

  ''' <summary>
  ''' Builds a fresh dto on each call instead of reusing the loaded one, so changing the returned
  ''' dto does not affect a dto passed to LoadDataFromDto earlier.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoAppointmentResource
    Dim rtn As New PosCommon.dtoAppointmentResource
    ' Assigned before GetChildDtos runs, so that step sees the new dto in m_Dto rather than the
    ' one from the last load.
    m_Dto = rtn
    rtn.DtoGUID = Me.DtoGUID
    rtn.IsDeleted = Me.IsDeleted
    ' IsInserted takes precedence: an inserted object that was also edited reports only
    ' IsInserted, and HasChanges on the dto keeps its default value.
    If Me.IsInserted Then
      rtn.IsInserted = True
    ElseIf Me.HasChanges Then
      rtn.HasChanges = True
    End If
    rtn.Appointment_Resources_ID = Me.Appointment_Resources_ID
    rtn.Resource_ID = Me.Resource_ID
    rtn.Resource_Name_TX = Me.Resource_Name_TX
    rtn.Color_ID = Me.Color_ID
    rtn.CustomField1_TX = Me.CustomField1_TX
    rtn.Mod_DT = Me.Mod_DT
    rtn.Mod_BY = Me.Mod_BY
    rtn.Creat_BY = Me.Creat_BY
    rtn.Creat_DT = Me.Creat_DT
    rtn.Activ_YN = Me.Activ_YN
    GetChildDtos()
    Return rtn
  End Function

#End Region 'GetDto

#Region " GetClone "

  ''' <summary>
  ''' Copies only the ten field values, using the property setters on a new object built by the
  ''' parameterless constructor; the source's IsDeleted flag, Original* values, dto reference and
  ''' ParentList are not carried over.
  ''' </summary>
  Public Function GetClone() As AppointmentResource
    Dim rtn As New AppointmentResource
    With rtn
      ' A new GUID keeps the clone from being treated as the source's dto when dtos are matched by
      ' DtoGUID.
      .DtoGUID = System.Guid.NewGuid
      ' Copying the key unchanged means the clone's PkId matches the source's, so code that looks
      ' objects up by PkId will find both.
      .Appointment_Resources_ID = Me.Appointment_Resources_ID
      .Resource_ID = Me.Resource_ID
      .Resource_Name_TX = Me.Resource_Name_TX
      .Color_ID = Me.Color_ID
      .CustomField1_TX = Me.CustomField1_TX
      .Mod_DT = Me.Mod_DT
      .Mod_BY = Me.Mod_BY
      .Creat_BY = Me.Creat_BY
      .Creat_DT = Me.Creat_DT
      .Activ_YN = Me.Activ_YN
    End With
    Return rtn
  End Function

#End Region 'GetClone

End Class 'AppointmentResource
