Option Strict On

Imports GalriVik
Imports PosCommon

'''<summary>
''' This class is the business class for table or view V_CustomLabelName. 
'''</summary>
Public Class V_CustomLabelName
  Inherits BaseBizDataObject

#Region " Class Variables "

  ''' <summary>
  ''' Each of the twelve columns is held three times: current, Old (taken by BeginEdit for
  ''' CancelEdit) and Org (taken by AcceptChanges and returned by the Original properties). A new
  ''' column must be added to all three sets and to the keyed constructor, AcceptChanges,
  ''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone, or it will be dropped in some
  ''' path.
  ''' </summary>
  Private m_DtoGUID As Guid

  Private m_Dto As dtoV_CustomLabelName

  Private m_Label_Name_ID As System.Nullable(Of Decimal)

  Private m_Ref_Label_Name_CD As String

  Private m_Value_TX As String

  Private m_Store_ID As System.Nullable(Of Decimal)

  Private m_Creat_DT As System.Nullable(Of Date)

  Private m_Creat_BY As String

  Private m_Mod_DT As System.Nullable(Of Date)

  Private m_Activ_YN As String

  Private m_Table_Name_TX As String

  Private m_Visible_YN As String

  Private m_Ref_Label_Name_TX As String

  Private m_Mod_BY As String

  Private m_OldLabel_Name_ID As System.Nullable(Of Decimal)

  Private m_OldRef_Label_Name_CD As String

  Private m_OldValue_TX As String

  Private m_OldStore_ID As System.Nullable(Of Decimal)

  Private m_OldCreat_DT As System.Nullable(Of Date)

  Private m_OldCreat_BY As String

  Private m_OldMod_DT As System.Nullable(Of Date)

  Private m_OldActiv_YN As String

  Private m_OldTable_Name_TX As String

  Private m_OldVisible_YN As String

  Private m_OldRef_Label_Name_TX As String

  Private m_OldMod_BY As String

  Private m_OrgLabel_Name_ID As System.Nullable(Of Decimal)

  Private m_OrgRef_Label_Name_CD As String

  Private m_OrgValue_TX As String

  Private m_OrgStore_ID As System.Nullable(Of Decimal)

  Private m_OrgCreat_DT As System.Nullable(Of Date)

  Private m_OrgCreat_BY As String

  Private m_OrgMod_DT As System.Nullable(Of Date)

  Private m_OrgActiv_YN As String

  Private m_OrgTable_Name_TX As String

  Private m_OrgVisible_YN As String

  Private m_OrgRef_Label_Name_TX As String

  Private m_OrgMod_BY As String

  Friend m_ParentList As V_CustomLabelNameCollection

#End Region

#Region " Constructors "
  ''' <summary>
  ''' Simple Constructor
  ''' </summary>
  Public Sub New()
    MyBase.New()
    ' Only this constructor calls LoadNew. The keyed overload below assigns its fields directly
    ' and does not call it.
    LoadNew()
  End Sub
  ''' <summary>
  ''' Overloaded constructor which sets values based on key fields.
  ''' </summary>
  Public Sub New(ByVal nLabel_Name_ID As System.Nullable(Of Decimal), ByVal nRef_Label_Name_CD As String, ByVal nValue_TX As String, ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nActiv_YN As String, ByVal nTable_Name_TX As String, ByVal nVisible_YN As String, ByVal nRef_Label_Name_TX As String, ByVal nMod_BY As String)
    MyBase.New()
    ' These assignments bypass the property setters, so no notifications are raised. The Org
    ' fields stay Nothing until AcceptChanges runs.
    m_Label_Name_ID = nLabel_Name_ID
    m_Ref_Label_Name_CD = nRef_Label_Name_CD
    m_Value_TX = nValue_TX
    m_Store_ID = nStore_ID
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Activ_YN = nActiv_YN
    m_Table_Name_TX = nTable_Name_TX
    m_Visible_YN = nVisible_YN
    m_Ref_Label_Name_TX = nRef_Label_Name_TX
    m_Mod_BY = nMod_BY
  End Sub
  Public Property ParentList() As V_CustomLabelNameCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As V_CustomLabelNameCollection)
      m_ParentList = value
    End Set
  End Property
#End Region

#Region " Base Method Overrides "

  Public Overrides Sub AcceptChanges()
    ' All twelve current values are copied to the originals before the base AcceptChanges runs.
    ' From then on, the Original properties return the accepted values.
    m_OrgLabel_Name_ID = m_Label_Name_ID
    m_OrgRef_Label_Name_CD = m_Ref_Label_Name_CD
    m_OrgValue_TX = m_Value_TX
    m_OrgStore_ID = m_Store_ID
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgActiv_YN = m_Activ_YN
    m_OrgTable_Name_TX = m_Table_Name_TX
    m_OrgVisible_YN = m_Visible_YN
    m_OrgRef_Label_Name_TX = m_Ref_Label_Name_TX
    m_OrgMod_BY = m_Mod_BY
    MyBase.AcceptChanges()
  End Sub
  ''' <summary>
  ''' Copies persistent fields to temp fields in anticipation of changes.
  ''' Must call EndEdit sub to restore persistent values or CancelEdit to discard changes.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    ' Only the first BeginEdit takes the snapshot. A second call while editing keeps the earlier
    ' copy, so CancelEdit returns to the state before the outermost edit.
    If Not m_Editing Then
      m_OldLabel_Name_ID = m_Label_Name_ID
      m_OldRef_Label_Name_CD = m_Ref_Label_Name_CD
      m_OldValue_TX = m_Value_TX
      m_OldStore_ID = m_Store_ID
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldActiv_YN = m_Activ_YN
      m_OldTable_Name_TX = m_Table_Name_TX
      m_OldVisible_YN = m_Visible_YN
      m_OldRef_Label_Name_TX = m_Ref_Label_Name_TX
      m_OldMod_BY = m_Mod_BY
    End If
    m_Editing = True
  End Sub
  ''' <summary>
  ''' Restores previous values to persistent fields and forgets temp fields.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      ' The restore writes the fields directly, so bound listeners get no property-changed
      ' notification for the restored values.
      m_Label_Name_ID = m_OldLabel_Name_ID
      m_Ref_Label_Name_CD = m_OldRef_Label_Name_CD
      m_Value_TX = m_OldValue_TX
      m_Store_ID = m_OldStore_ID
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Activ_YN = m_OldActiv_YN
      m_Table_Name_TX = m_OldTable_Name_TX
      m_Visible_YN = m_OldVisible_YN
      m_Ref_Label_Name_TX = m_OldRef_Label_Name_TX
      m_Mod_BY = m_OldMod_BY
    End If
    ' This runs whether or not an edit was in progress. A new object leaves its parent list on
    ' any CancelEdit.
    If m_NewObject And m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
    m_Editing = False
  End Sub

#End Region

#Region " Public Properties "
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property
  Public Property Label_Name_ID() As System.Nullable(Of Decimal)
    Get
      ' Returns an empty Nullable when there is no value. Otherwise it returns a new Nullable
      ' with the same value.
      If Not m_Label_Name_ID.HasValue Then Return Nothing
      Return New System.Nullable(Of Decimal)(m_Label_Name_ID.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      ' The field is only assigned and announced on a real change: none to value, value to none,
      ' or two different values. Decimals that differ only in scale compare equal, so setting
      ' 5.00 over 5 is ignored.
      If Value.HasValue And (Not m_Label_Name_ID.HasValue) Then
        m_Label_Name_ID = Value
        NotifyPropertyChanged("Label_Name_ID")
      ElseIf m_Label_Name_ID.HasValue And (Not Value.HasValue) Then
        m_Label_Name_ID = Value
        NotifyPropertyChanged("Label_Name_ID")
      ElseIf Value.HasValue AndAlso m_Label_Name_ID.HasValue AndAlso _
      Not Value.Equals(m_Label_Name_ID) Then
        m_Label_Name_ID = Value
        NotifyPropertyChanged("Label_Name_ID")
      End If
    End Set
  End Property
  Public Property Ref_Label_Name_CD() As String
    Get
      Return m_Ref_Label_Name_CD
    End Get
    Set(ByVal Value As String)
      ' Nothing and "" count as the same value. Assigning "" over Nothing, or Nothing over "",
      ' is ignored and the field keeps its old form. The comparison is ordinal and
      ' case-sensitive, so "abc" replacing "ABC" is a change.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Label_Name_CD) Then
        m_Ref_Label_Name_CD = Value
        NotifyPropertyChanged("Ref_Label_Name_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Label_Name_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Label_Name_CD = Value
        NotifyPropertyChanged("Ref_Label_Name_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Label_Name_CD) AndAlso _
      Not Value.Equals(m_Ref_Label_Name_CD) Then
        m_Ref_Label_Name_CD = Value
        NotifyPropertyChanged("Ref_Label_Name_CD")
      End If
    End Set
  End Property
  Public Property Value_TX() As String
    Get
      Return m_Value_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Value_TX) Then
        m_Value_TX = Value
        NotifyPropertyChanged("Value_TX")
      ElseIf Not String.IsNullOrEmpty(m_Value_TX) And String.IsNullOrEmpty(Value) Then
        m_Value_TX = Value
        NotifyPropertyChanged("Value_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Value_TX) AndAlso _
      Not Value.Equals(m_Value_TX) Then
        m_Value_TX = Value
        NotifyPropertyChanged("Value_TX")
      End If
    End Set
  End Property
  Public Property Store_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Store_ID.HasValue Then Return Nothing
      Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And (Not m_Store_ID.HasValue) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf m_Store_ID.HasValue And (Not Value.HasValue) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso _
      Not Value.Equals(m_Store_ID) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      End If
    End Set
  End Property
  Public Property Creat_DT() As System.Nullable(Of Date)
    Get
      If Not m_Creat_DT.HasValue Then Return Nothing
      Return New System.Nullable(Of Date)(m_Creat_DT.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Date))
      ' Date equality compares ticks only, so two dates with the same ticks but a different
      ' DateTimeKind count as equal. The stored Kind is then kept.
      If Value.HasValue And (Not m_Creat_DT.HasValue) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT.HasValue And (Not Value.HasValue) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso _
      Not Value.Equals(m_Creat_DT) Then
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso _
      Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property
  Public Property Mod_DT() As System.Nullable(Of Date)
    Get
      If Not m_Mod_DT.HasValue Then Return Nothing
      Return New System.Nullable(Of Date)(m_Mod_DT.Value)
    End Get
    Set(ByVal Value As System.Nullable(Of Date))
      If Value.HasValue And (Not m_Mod_DT.HasValue) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT.HasValue And (Not Value.HasValue) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso _
      Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      ' Flag text is compared case-sensitively, so setting "y" over "Y" counts as a change and
      ' raises a notification.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso _
      Not Value.Equals(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property
  Public Property Table_Name_TX() As String
    Get
      Return m_Table_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Table_Name_TX) Then
        m_Table_Name_TX = Value
        NotifyPropertyChanged("Table_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Table_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Table_Name_TX = Value
        NotifyPropertyChanged("Table_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Table_Name_TX) AndAlso _
      Not Value.Equals(m_Table_Name_TX) Then
        m_Table_Name_TX = Value
        NotifyPropertyChanged("Table_Name_TX")
      End If
    End Set
  End Property
  Public Property Visible_YN() As String
    Get
      Return m_Visible_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Visible_YN) Then
        m_Visible_YN = Value
        NotifyPropertyChanged("Visible_YN")
      ElseIf Not String.IsNullOrEmpty(m_Visible_YN) And String.IsNullOrEmpty(Value) Then
        m_Visible_YN = Value
        NotifyPropertyChanged("Visible_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Visible_YN) AndAlso _
      Not Value.Equals(m_Visible_YN) Then
        m_Visible_YN = Value
        NotifyPropertyChanged("Visible_YN")
      End If
    End Set
  End Property
  Public Property Ref_Label_Name_TX() As String
    Get
      Return m_Ref_Label_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Label_Name_TX) Then
        m_Ref_Label_Name_TX = Value
        NotifyPropertyChanged("Ref_Label_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Label_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Ref_Label_Name_TX = Value
        NotifyPropertyChanged("Ref_Label_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Label_Name_TX) AndAlso _
      Not Value.Equals(m_Ref_Label_Name_TX) Then
        m_Ref_Label_Name_TX = Value
        NotifyPropertyChanged("Ref_Label_Name_TX")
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso _
      Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Original value of Label_Name_ID. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalLabel_Name_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgLabel_Name_ID
    End Get
  End Property
  ''' <summary>
  ''' Original value of Ref_Label_Name_CD. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalRef_Label_Name_CD() As String
    Get
      Return m_OrgRef_Label_Name_CD
    End Get
  End Property
  ''' <summary>
  ''' Original value of Value_TX. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalValue_TX() As String
    Get
      Return m_OrgValue_TX
    End Get
  End Property
  ''' <summary>
  ''' Original value of Store_ID. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgStore_ID
    End Get
  End Property
  ''' <summary>
  ''' Original value of Creat_DT. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property
  ''' <summary>
  ''' Original value of Creat_BY. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property
  ''' <summary>
  ''' Original value of Mod_DT. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgMod_DT
    End Get
  End Property
  ''' <summary>
  ''' Original value of Activ_YN. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property
  ''' <summary>
  ''' Original value of Table_Name_TX. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalTable_Name_TX() As String
    Get
      Return m_OrgTable_Name_TX
    End Get
  End Property
  ''' <summary>
  ''' Original value of Visible_YN. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalVisible_YN() As String
    Get
      Return m_OrgVisible_YN
    End Get
  End Property
  ''' <summary>
  ''' Original value of Ref_Label_Name_TX. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalRef_Label_Name_TX() As String
    Get
      Return m_OrgRef_Label_Name_TX
    End Get
  End Property
  ''' <summary>
  ''' Original value of Mod_BY. This is the value that was originally read from database.
  ''' </summary>
  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

  ''' <summary>
  ''' PkId is the key which is unique to this row and this table.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' Label_Name_ID is boxed as Object. When it has no value the box is Nothing, so a row not
      ' yet given an ID reports a Nothing key.
      Return Label_Name_ID
    End Get
  End Property

#End Region

#Region " Data Transfer Methods "
  ''' <summary>
  ''' This overloaded version of LoadDataFromDto(dtoV_CustomLabelName, Boolean) will default Accept = True.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomLabelName)
    LoadDataFromDto(dto, True)
  End Sub
  ''' <summary>
  ''' Update all properties for this object based on field values in passed DTO.
  ''' For now, Accept param should be set to false if obj is being refreshed or re-populated from the database and set to true
  ''' if the dto is being sent from a client app after a save.
  ''' </summary>
  ''' <param name="dto">DTO to load data from.</param>
  ''' <param name="Accept">If True, object state set to UnChanged, otherwise state remains the same as when object was constructed.</param>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomLabelName, ByVal Accept As Boolean)
    ' dto must not be Nothing. All twelve values pass through the setters, so unchanged values
    ' raise no notification and the difference between "" and Nothing is not carried over.
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Label_Name_ID = dto.Label_Name_ID
    Ref_Label_Name_CD = dto.Ref_Label_Name_CD
    Value_TX = dto.Value_TX
    Store_ID = dto.Store_ID
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Activ_YN = dto.Activ_YN
    Table_Name_TX = dto.Table_Name_TX
    Visible_YN = dto.Visible_YN
    Ref_Label_Name_TX = dto.Ref_Label_Name_TX
    Mod_BY = dto.Mod_BY
    EndDataLoad()
    ' AcceptChanges runs after EndDataLoad so the originals capture the loaded values. With
    ' Accept False, the Original properties keep whatever they held before.
    If Accept Then AcceptChanges()
    ' Child DTOs are loaded after the accept step, so the accept above covers only this object's
    ' own columns.
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As dtoV_CustomLabelName
    ' A new DTO is built on every call and replaces the one stored by LoadDataFromDto.
    m_Dto = New dtoV_CustomLabelName
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence. An inserted object with later edits is sent only as inserted,
    ' and HasChanges keeps the DTO default.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Label_Name_ID = Label_Name_ID
    m_Dto.Ref_Label_Name_CD = Ref_Label_Name_CD
    m_Dto.Value_TX = Value_TX
    m_Dto.Store_ID = Store_ID
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Table_Name_TX = Table_Name_TX
    m_Dto.Visible_YN = Visible_YN
    m_Dto.Ref_Label_Name_TX = Ref_Label_Name_TX
    m_Dto.Mod_BY = Mod_BY
    GetChildDtos()
    Return m_Dto
  End Function
  ''' <summary>
  ''' Returns a clone of the business object. All field values are duplicated, but the clone is not set to change tracking.
  ''' </summary>
  Public Function GetClone() As V_CustomLabelName
    Dim clone As New V_CustomLabelName
    ' The clone gets a new GUID, so it never shares this object's DTO identity. Label_Name_ID is
    ' copied as it stands, so the clone still carries the same key and PkId as the source.
    clone.DtoGUID = System.Guid.NewGuid()
    ' Only the current values are copied, through the setters. IsDeleted, edit state, Old values
    ' and Org values are not, so the clone's Original properties return Nothing until
    ' AcceptChanges.
    clone.Label_Name_ID = Label_Name_ID
    clone.Ref_Label_Name_CD = Ref_Label_Name_CD
    clone.Value_TX = Value_TX
    clone.Store_ID = Store_ID
    clone.Creat_DT = Creat_DT
    clone.Creat_BY = Creat_BY
    clone.Mod_DT = Mod_DT
    clone.Activ_YN = Activ_YN
    clone.Table_Name_TX = Table_Name_TX
    clone.Visible_YN = Visible_YN
    clone.Ref_Label_Name_TX = Ref_Label_Name_TX
    clone.Mod_BY = Mod_BY
    Return clone
  End Function
#End Region

End Class
