' Holds one discount level row as an editable business object with nine data values, each kept in
' three copies: the live field, an m_Old copy that BeginEdit fills and CancelEdit restores, and an
' m_Org baseline that AcceptChanges fills and the Original* properties expose. Every data setter
' assigns and raises NotifyPropertyChanged only on a real change, with null and empty strings
' treated alike. LoadDataFromDto fills the object from a dtoRefDiscountLevel inside
' StartDataLoad/EndDataLoad and by default accepts the loaded values as the baseline. GetDto
' builds a fresh DTO with insert/change flags for sending back, and GetClone copies the data
' values into a new instance.
Partial Public Class RefDiscountLevel
  Inherits GalriVik.BaseBizDataObject

  ''' <summary>
  ''' Carried through from the DTO in LoadDataFromDto and written back in GetDto; its setter raises
  ''' no change notification.
  ''' </summary>
  Private m_DtoGUID As Guid

  ''' <summary>
  ''' Last DTO loaded or built; GetDto replaces it with a new instance on each call.
  ''' </summary>
  Private m_Dto As PosCommon.dtoRefDiscountLevel

  Private m_Ref_Discount_Level_ID As Nullable(Of Decimal)
  Private m_Name_TX As String
  Private m_Discount_Amnt_NR As Nullable(Of Decimal)
  Private m_Ref_Discount_Type_CD As String
  Private m_Creat_DT As Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of Date)
  Private m_Mod_BY As String
  Private m_Activ_YN As String

  ''' <summary>
  ''' Edit buffer: written only by BeginEdit and read only by CancelEdit.
  ''' </summary>
  Private m_OldRef_Discount_Level_ID As Nullable(Of Decimal)
  Private m_OldName_TX As String
  Private m_OldDiscount_Amnt_NR As Nullable(Of Decimal)
  Private m_OldRef_Discount_Type_CD As String
  Private m_OldCreat_DT As Nullable(Of Date)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Nullable(Of Date)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String

  ''' <summary>
  ''' Accepted baseline: written only by AcceptChanges and exposed through the Original* properties.
  ''' </summary>
  Private m_OrgRef_Discount_Level_ID As Nullable(Of Decimal)
  Private m_OrgName_TX As String
  Private m_OrgDiscount_Amnt_NR As Nullable(Of Decimal)
  Private m_OrgRef_Discount_Type_CD As String
  Private m_OrgCreat_DT As Nullable(Of Date)
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Nullable(Of Date)
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String

  ''' <summary>
  ''' Friend so the owning collection can set it; CancelEdit uses it to drop a new row from its
  ''' list.
  ''' </summary>
  Friend m_ParentList As RefDiscountLevelCollection

  Public Overrides Sub LoadDefaults()
    ' Assigned through the properties, so both defaults raise change notifications like any user
    ' edit.
    Me.Ref_Discount_Type_CD = "PER"
    Me.Activ_YN = "Y"

  End Sub

  Public Sub New()

    LoadNew()

  End Sub

  ''' <summary>
  ''' Assigns the fields directly, so no notifications fire, LoadNew is not called and the Original*
  ''' baseline stays empty until AcceptChanges runs.
  ''' </summary>
  Public Sub New(ByVal nRef_Discount_Level_ID As Nullable(Of Decimal),
                ByVal nName_TX As String,
                ByVal nDiscount_Amnt_NR As Nullable(Of Decimal),
                ByVal nRef_Discount_Type_CD As String,
                ByVal nCreat_DT As Nullable(Of Date),
                ByVal nCreat_BY As String,
                ByVal nMod_DT As Nullable(Of Date),
                ByVal nMod_BY As String,
                ByVal nActiv_YN As String)

    m_Ref_Discount_Level_ID = nRef_Discount_Level_ID
    m_Name_TX = nName_TX
    m_Discount_Amnt_NR = nDiscount_Amnt_NR
    m_Ref_Discount_Type_CD = nRef_Discount_Type_CD
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
  End Sub

  Public Property ParentList() As RefDiscountLevelCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As RefDiscountLevelCollection)
      m_ParentList = Value
    End Set
  End Property

  ''' <summary>
  ''' Makes the current values the baseline before the base class records the accepted state; after
  ''' this, each Original* property equals its live property.
  ''' </summary>
  Public Overrides Sub AcceptChanges()

    m_OrgRef_Discount_Level_ID = m_Ref_Discount_Level_ID
    m_OrgName_TX = m_Name_TX
    m_OrgDiscount_Amnt_NR = m_Discount_Amnt_NR
    m_OrgRef_Discount_Type_CD = m_Ref_Discount_Type_CD
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    MyBase.AcceptChanges()
  End Sub

  Public Overrides Sub BeginEdit()
    ' Only the first BeginEdit of an edit session takes the snapshot, so nested calls cannot
    ' overwrite the restore point with values already edited.
    If Not (m_Editing) Then
      m_OldRef_Discount_Level_ID = m_Ref_Discount_Level_ID
      m_OldName_TX = m_Name_TX
      m_OldDiscount_Amnt_NR = m_Discount_Amnt_NR
      m_OldRef_Discount_Type_CD = m_Ref_Discount_Type_CD
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
    End If
    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    ' Restores the snapshot only while an edit is open; without an earlier BeginEdit the live
    ' values are left as they are.
    If m_Editing Then
      m_Ref_Discount_Level_ID = m_OldRef_Discount_Level_ID
      m_Name_TX = m_OldName_TX
      m_Discount_Amnt_NR = m_OldDiscount_Amnt_NR
      m_Ref_Discount_Type_CD = m_OldRef_Discount_Type_CD
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
    End If
    ' Runs whether or not an edit was open, so cancelling a new row also removes it from its
    ' owning collection when one is set.
    If m_NewObject Then
      If Not m_ParentList Is Nothing Then
        m_ParentList.Remove(Me)
      End If
    End If
    m_Editing = False
  End Sub

  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property

  Public Property Ref_Discount_Level_ID() As Nullable(Of Decimal)
    Get
      ' The same as returning the field: an empty Nullable comes back as Nothing.
      If m_Ref_Discount_Level_ID.HasValue = False Then
        Return Nothing
      Else
        Return m_Ref_Discount_Level_ID.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' Three cases: null to value, value to null, and value to a different value; null to null
      ' matches none of them and does nothing.
      If Not Value Is Nothing AndAlso m_Ref_Discount_Level_ID Is Nothing Then
        m_Ref_Discount_Level_ID = Value
        NotifyPropertyChanged("Ref_Discount_Level_ID")
      ElseIf Not m_Ref_Discount_Level_ID Is Nothing AndAlso Value Is Nothing Then
        m_Ref_Discount_Level_ID = Value
        NotifyPropertyChanged("Ref_Discount_Level_ID")
      ElseIf Not Value Is Nothing AndAlso Not m_Ref_Discount_Level_ID Is Nothing Then
        ' Nullable Equals compares the Decimal values, so 5.0 over 5.00 counts as equal: no
        ' notification, and the stored 5.0 is kept.
        If Not Value.Equals(m_Ref_Discount_Level_ID) Then
          m_Ref_Discount_Level_ID = Value
          NotifyPropertyChanged("Ref_Discount_Level_ID")
        End If
      End If
    End Set
  End Property

  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal Value As String)
      ' IsNullOrEmpty makes Nothing and "" the same: setting "" over Nothing matches no branch, so
      ' the field stays Nothing and no event fires.
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso
            (Not String.IsNullOrEmpty(m_Name_TX)) Then
        ' String Equals is ordinal and case-sensitive, so "abc" over "ABC" counts as a change.
        If Not Value.Equals(m_Name_TX) Then
          m_Name_TX = Value
          NotifyPropertyChanged("Name_TX")
        End If
      End If
    End Set
  End Property

  Public Property Discount_Amnt_NR() As Nullable(Of Decimal)
    Get
      If m_Discount_Amnt_NR.HasValue = False Then
        Return Nothing
      Else
        Return m_Discount_Amnt_NR.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Not Value Is Nothing AndAlso m_Discount_Amnt_NR Is Nothing Then
        m_Discount_Amnt_NR = Value
        NotifyPropertyChanged("Discount_Amnt_NR")
      ElseIf Not m_Discount_Amnt_NR Is Nothing AndAlso Value Is Nothing Then
        m_Discount_Amnt_NR = Value
        NotifyPropertyChanged("Discount_Amnt_NR")
      ElseIf Not Value Is Nothing AndAlso Not m_Discount_Amnt_NR Is Nothing Then
        If Not Value.Equals(m_Discount_Amnt_NR) Then
          m_Discount_Amnt_NR = Value
          NotifyPropertyChanged("Discount_Amnt_NR")
        End If
      End If
    End Set
  End Property

  Public Property Ref_Discount_Type_CD() As String
    Get
      Return m_Ref_Discount_Type_CD
    End Get
    Set(ByVal Value As String)
      ' Same rules as Name_TX; for example "per" over the default "PER" counts as a change and
      ' notifies.
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Discount_Type_CD) Then
        m_Ref_Discount_Type_CD = Value
        NotifyPropertyChanged("Ref_Discount_Type_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Discount_Type_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Discount_Type_CD = Value
        NotifyPropertyChanged("Ref_Discount_Type_CD")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso
            (Not String.IsNullOrEmpty(m_Ref_Discount_Type_CD)) Then
        If Not Value.Equals(m_Ref_Discount_Type_CD) Then
          m_Ref_Discount_Type_CD = Value
          NotifyPropertyChanged("Ref_Discount_Type_CD")
        End If
      End If
    End Set
  End Property

  Public Property Creat_DT() As Nullable(Of Date)
    Get
      If m_Creat_DT.HasValue = False Then
        Return Nothing
      Else
        Return m_Creat_DT.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Not Value Is Nothing AndAlso m_Creat_DT Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Not m_Creat_DT Is Nothing AndAlso Value Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Not Value Is Nothing AndAlso Not m_Creat_DT Is Nothing Then
        ' Date equality compares ticks, so any time-of-day difference counts as a change.
        If Not Value.Equals(m_Creat_DT) Then
          m_Creat_DT = Value
          NotifyPropertyChanged("Creat_DT")
        End If
      End If
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso
            (Not String.IsNullOrEmpty(m_Creat_BY)) Then
        If Not Value.Equals(m_Creat_BY) Then
          m_Creat_BY = Value
          NotifyPropertyChanged("Creat_BY")
        End If
      End If
    End Set
  End Property

  Public Property Mod_DT() As Nullable(Of Date)
    Get
      If m_Mod_DT.HasValue = False Then
        Return Nothing
      Else
        Return m_Mod_DT.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Not Value Is Nothing AndAlso m_Mod_DT Is Nothing Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Not m_Mod_DT Is Nothing AndAlso Value Is Nothing Then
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

  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso
            (Not String.IsNullOrEmpty(m_Mod_BY)) Then
        If Not Value.Equals(m_Mod_BY) Then
          m_Mod_BY = Value
          NotifyPropertyChanged("Mod_BY")
        End If
      End If
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      ' With the default "Y", setting "" empties the field and notifies; setting "Y" again does
      ' nothing.
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso
            (Not String.IsNullOrEmpty(m_Activ_YN)) Then
        If Not Value.Equals(m_Activ_YN) Then
          m_Activ_YN = Value
          NotifyPropertyChanged("Activ_YN")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Baseline value from the last AcceptChanges; compare it with the live property to see what
  ''' changed since the load or save.
  ''' </summary>
  Public ReadOnly Property OriginalRef_Discount_Level_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgRef_Discount_Level_ID
    End Get
  End Property

  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalDiscount_Amnt_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgDiscount_Amnt_NR
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Discount_Type_CD() As String
    Get
      Return m_OrgRef_Discount_Type_CD
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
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
  ''' Boxed key used by the base class; it is Nothing until an ID has been assigned.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    Get
      Return Me.Ref_Discount_Level_ID
    End Get
  End Property

  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefDiscountLevel)
    ' Accepts the loaded values as the baseline.
    LoadDataFromDto(dto, True)
  End Sub
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefDiscountLevel, ByVal Accept As Boolean)

    ' The properties are set between StartDataLoad and EndDataLoad, so they go through the normal
    ' setter rules.
    StartDataLoad()

    m_Dto = dto

    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    ' Setters skip non-changes: a DTO value of "" over a field holding Nothing leaves it Nothing.
    Ref_Discount_Level_ID = dto.Ref_Discount_Level_ID
    Name_TX = dto.Name_TX
    Discount_Amnt_NR = dto.Discount_Amnt_NR
    Ref_Discount_Type_CD = dto.Ref_Discount_Type_CD
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    EndDataLoad()
    ' With Accept False the Original* values keep their previous baseline, so the loaded values
    ' read as changes against it.
    If Accept Then
      AcceptChanges()
    End If
    ' Runs after accepting, so child loading sees the parent's final state.
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As PosCommon.dtoRefDiscountLevel

    ' A new DTO is built each call rather than reusing the one loaded.
    m_Dto = New PosCommon.dtoRefDiscountLevel

    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' IsInserted takes priority: a new row that was also edited is sent with IsInserted True and
    ' HasChanges left at its default.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Ref_Discount_Level_ID = Me.Ref_Discount_Level_ID
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.Discount_Amnt_NR = Me.Discount_Amnt_NR
    m_Dto.Ref_Discount_Type_CD = Me.Ref_Discount_Type_CD
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Activ_YN = Me.Activ_YN

    ' Child DTOs are gathered after the scalar values are set, onto this same m_Dto.
    GetChildDtos()

    Return m_Dto

  End Function

  Public Function GetClone() As PosBeData.RefDiscountLevel
    ' Starts from New(), so LoadNew runs first, then each data value is set through its setter.
    ' DtoGUID, IsDeleted, the parent list and the baseline are not copied.
    Return New RefDiscountLevel() With {
        .Ref_Discount_Level_ID = Me.Ref_Discount_Level_ID,
        .Name_TX = Me.Name_TX,
        .Discount_Amnt_NR = Me.Discount_Amnt_NR,
        .Ref_Discount_Type_CD = Me.Ref_Discount_Type_CD,
        .Creat_DT = Me.Creat_DT,
        .Creat_BY = Me.Creat_BY,
        .Mod_DT = Me.Mod_DT,
        .Mod_BY = Me.Mod_BY,
        .Activ_YN = Me.Activ_YN}

  End Function

End Class
