' Holds one UPC row for an item as an editable, change-notifying object that keeps three copies of
' each column: the current values, an Old snapshot taken by BeginEdit for CancelEdit to roll back
' to, and an Org baseline fixed by AcceptChanges. Data comes in through LoadDataFromDto, which
' assigns every column through the property setters between StartDataLoad and EndDataLoad,
' optionally accepts them, then loads child dtos. Data goes out through GetDto, which builds a
' fresh dtoHQUPC with insert or change flags. GetClone copies the current values under a new
' DtoGUID. ParentList links the row to its owning collection so a cancelled new row can remove
' itself.
Imports GalriVik
Imports PosCommon

Public Class HQUPC
  Inherits BaseBizDataObject

#Region "Member Variables"

  ''' <summary>
  ''' Identity carried to and from the dto; GetClone gives each copy a fresh one, so two clones
  ''' never share it.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' The dto last loaded or built; GetDto replaces it on every call rather than reusing it.
  ''' </summary>
  Private m_Dto As dtoHQUPC
  Private m_UPC_ID As Nullable(Of Decimal)
  Private m_UPC_TX As String
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Primary_YN As String
  Private m_Ref_UPC_CD As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  Private m_StoreLiveCloud_UPC_ID As Nullable(Of Decimal)
  Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)

  ''' <summary>
  ''' Snapshot written only by BeginEdit and read only by CancelEdit; it is meaningless outside an
  ''' edit.
  ''' </summary>
  Private m_OldUPC_ID As Nullable(Of Decimal)
  Private m_OldUPC_TX As String
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldPrimary_YN As String
  Private m_OldRef_UPC_CD As String
  Private m_OldCreat_DT As Nullable(Of DateTime)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String
  Private m_OldStoreLiveCloud_UPC_ID As Nullable(Of Decimal)
  Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
  ''' <summary>
  ''' Baseline written only by AcceptChanges and exposed through the Original properties; it stays
  ''' Nothing until AcceptChanges first runs.
  ''' </summary>
  Private m_OrgUPC_ID As Nullable(Of Decimal)
  Private m_OrgUPC_TX As String
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgPrimary_YN As String
  Private m_OrgRef_UPC_CD As String
  Private m_OrgCreat_DT As Nullable(Of DateTime)
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Nullable(Of DateTime)
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String
  Private m_OrgStoreLiveCloud_UPC_ID As Nullable(Of Decimal)
  Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
  ''' <summary>
  ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a new row that
  ''' was never kept.
  ''' </summary>
  Friend m_ParentList As HQUPCCollection

#End Region

#Region "Constructors"

  ''' <summary>
  ''' Calls LoadNew, whereas the other constructor does not, so only this one goes through that
  ''' path.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub

  Public Sub New(ByVal nUPC_ID? As Decimal,
                 ByVal nUPC_TX As String,
                 ByVal nItem_ID? As Decimal,
                 ByVal nPrimary_YN As String,
                 ByVal nRef_UPC_CD As String,
                 ByVal nCreat_DT? As DateTime,
                 ByVal nCreat_BY As String,
                 ByVal nMod_DT? As DateTime,
                 ByVal nMod_BY As String,
                 ByVal nActiv_YN As String,
                 ByVal nStoreLiveCloud_UPC_ID? As Decimal,
                 ByVal nStoreLiveCloud_LastLocalUpdate_DT? As DateTime)
    ' Fields are set directly, bypassing the setters, so no change notification is raised and the
    ' Org and Old copies stay Nothing.
    m_UPC_ID = nUPC_ID
    m_UPC_TX = nUPC_TX
    m_Item_ID = nItem_ID
    m_Primary_YN = nPrimary_YN
    m_Ref_UPC_CD = nRef_UPC_CD
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_StoreLiveCloud_UPC_ID = nStoreLiveCloud_UPC_ID
    m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
  End Sub

#End Region

#Region "Properties"

  ''' <summary>
  ''' Setting this only records the link; it does not add the row to the collection.
  ''' </summary>
  Public Property ParentList As HQUPCCollection
    Get
      Return m_ParentList
    End Get
    Set(value As HQUPCCollection)
      m_ParentList = value
    End Set
  End Property

  Public Overrides Sub AcceptChanges()
    ' Current values are copied into the baseline before the base call, so the Original properties
    ' match the accepted state.
    m_OrgUPC_ID = m_UPC_ID
    m_OrgUPC_TX = m_UPC_TX
    m_OrgItem_ID = m_Item_ID
    m_OrgPrimary_YN = m_Primary_YN
    m_OrgRef_UPC_CD = m_Ref_UPC_CD
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgStoreLiveCloud_UPC_ID = m_StoreLiveCloud_UPC_ID
    m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
    MyBase.AcceptChanges()
  End Sub

  Public Overrides Sub BeginEdit()
    ' The guard keeps the first snapshot across nested calls. For example, with UPC_TX "A",
    ' BeginEdit, set "B", BeginEdit again, CancelEdit restores "A", not "B".
    If Not (m_Editing) Then
      m_OldUPC_ID = m_UPC_ID
      m_OldUPC_TX = m_UPC_TX
      m_OldItem_ID = m_Item_ID
      m_OldPrimary_YN = m_Primary_YN
      m_OldRef_UPC_CD = m_Ref_UPC_CD
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldStoreLiveCloud_UPC_ID = m_StoreLiveCloud_UPC_ID
      m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
    End If
    MyBase.m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    If (m_Editing) Then
      ' Fields are restored directly rather than through the setters, so rolling back raises no
      ' NotifyPropertyChanged.
      m_UPC_ID = m_OldUPC_ID
      m_UPC_TX = m_OldUPC_TX
      m_Item_ID = m_OldItem_ID
      m_Primary_YN = m_OldPrimary_YN
      m_Ref_UPC_CD = m_OldRef_UPC_CD
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_StoreLiveCloud_UPC_ID = m_OldStoreLiveCloud_UPC_ID
      m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
    End If
    ' Runs whether or not an edit was open. A new row with a parent is removed from the list on
    ' any CancelEdit.
    If m_NewObject And m_ParentList IsNot Nothing Then
      m_ParentList.Remove(Me)
    End If
    MyBase.m_Editing = False
  End Sub

  Public Property DtoGUID As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property


  Public Property UPC_ID() As Nullable(Of Decimal)
    Get
      ' Rebuilds the nullable from the field, so the result equals the field itself: Nothing when
      ' empty, else the stored value.
      If Not (m_UPC_ID.HasValue) Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_UPC_ID, Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' Three branches cover null to value, value to null, and a different value; an equal value
      ' falls through with no store and no notification. Value.Equals uses Decimal equality, so
      ' 1.0 over 1.00 counts as equal and the old scale is kept.
      If Value.HasValue And Not m_UPC_ID.HasValue Then
        m_UPC_ID = Value
        NotifyPropertyChanged("UPC_ID")
      ElseIf m_UPC_ID.HasValue And Not Value.HasValue Then
        m_UPC_ID = Value
        NotifyPropertyChanged("UPC_ID")
      ElseIf Value.HasValue AndAlso m_UPC_ID.HasValue AndAlso Not Value.Equals(m_UPC_ID) Then
        m_UPC_ID = Value
        NotifyPropertyChanged("UPC_ID")
      End If
    End Set
  End Property

  Public Property UPC_TX() As String
    Get
      Return m_UPC_TX
    End Get
    Set(ByVal Value As String)
      ' IsNullOrEmpty treats Nothing and "" alike. With the field Nothing and Value "", no branch
      ' matches and the field stays Nothing. With "A" and Value "", the second branch stores ""
      ' and notifies.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same getter and setter pattern as UPC_ID: equal values are ignored and only real changes
  ''' notify.
  ''' </summary>
  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      If Not (m_Item_ID.HasValue) Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_Item_ID, Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Item_ID.HasValue Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-string rules as UPC_TX: a Nothing-to-"" assignment is dropped, while "y" replacing
  ''' "Y" is stored and notifies.
  ''' </summary>
  Public Property Primary_YN() As String
    Get
      Return m_Primary_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Primary_YN) Then
        m_Primary_YN = Value
        NotifyPropertyChanged("Primary_YN")
      ElseIf Not String.IsNullOrEmpty(m_Primary_YN) And String.IsNullOrEmpty(Value) Then
        m_Primary_YN = Value
        NotifyPropertyChanged("Primary_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_YN) AndAlso Not Value.Equals(m_Primary_YN) Then
        m_Primary_YN = Value
        NotifyPropertyChanged("Primary_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the UPC_TX pattern; an empty value can clear a filled field but cannot replace
  ''' Nothing.
  ''' </summary>
  Public Property Ref_UPC_CD() As String
    Get
      Return m_Ref_UPC_CD
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_UPC_CD) Then
        m_Ref_UPC_CD = Value
        NotifyPropertyChanged("Ref_UPC_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_UPC_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_UPC_CD = Value
        NotifyPropertyChanged("Ref_UPC_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_UPC_CD) AndAlso Not Value.Equals(m_Ref_UPC_CD) Then
        m_Ref_UPC_CD = Value
        NotifyPropertyChanged("Ref_UPC_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Nullable DateTime version of the pattern. Equality compares the full DateTime value, so a
  ''' change of one tick notifies.
  ''' </summary>
  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      If Not (m_Creat_DT.HasValue) Then
        Return Nothing
      Else
        Return New Nullable(Of DateTime)(CType(m_Creat_DT, DateTime))
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      If Value.HasValue And Not m_Creat_DT.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the UPC_TX string pattern.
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the Creat_DT pattern; only a differing DateTime or a change in presence notifies.
  ''' </summary>
  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      If Not (m_Mod_DT.HasValue) Then
        Return Nothing
      Else
        Return New Nullable(Of DateTime)(CType(m_Mod_DT, DateTime))
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      If Value.HasValue And Not m_Mod_DT.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the UPC_TX string pattern.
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the UPC_TX string pattern, including case-sensitive comparison.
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the UPC_ID nullable Decimal pattern.
  ''' </summary>
  Public Property StoreLiveCloud_UPC_ID() As Nullable(Of Decimal)
    Get
      If Not (m_StoreLiveCloud_UPC_ID.HasValue) Then
        Return Nothing
      Else
        Return New Nullable(Of Decimal)(CType(m_StoreLiveCloud_UPC_ID, Decimal))
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_StoreLiveCloud_UPC_ID.HasValue Then
        m_StoreLiveCloud_UPC_ID = Value
        NotifyPropertyChanged("StoreLiveCloud_UPC_ID")
      ElseIf m_StoreLiveCloud_UPC_ID.HasValue And Not Value.HasValue Then
        m_StoreLiveCloud_UPC_ID = Value
        NotifyPropertyChanged("StoreLiveCloud_UPC_ID")
      ElseIf Value.HasValue AndAlso m_StoreLiveCloud_UPC_ID.HasValue AndAlso Not Value.Equals(m_StoreLiveCloud_UPC_ID) Then
        m_StoreLiveCloud_UPC_ID = Value
        NotifyPropertyChanged("StoreLiveCloud_UPC_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the Creat_DT nullable DateTime pattern.
  ''' </summary>
  Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of DateTime)
    Get
      If Not (m_StoreLiveCloud_LastLocalUpdate_DT.HasValue) Then
        Return Nothing
      Else
        Return New Nullable(Of DateTime)(CType(m_StoreLiveCloud_LastLocalUpdate_DT, DateTime))
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      If Value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
        m_StoreLiveCloud_LastLocalUpdate_DT = Value
        NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
      ElseIf m_StoreLiveCloud_LastLocalUpdate_DT.HasValue And Not Value.HasValue Then
        m_StoreLiveCloud_LastLocalUpdate_DT = Value
        NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
      ElseIf Value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso Not Value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
        m_StoreLiveCloud_LastLocalUpdate_DT = Value
        NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The Original properties return the Org baseline from the last AcceptChanges, not the Old edit
  ''' snapshot.
  ''' </summary>
  Public ReadOnly Property OriginalUPC_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgUPC_ID
    End Get
  End Property

  Public ReadOnly Property OriginalUPC_TX() As String
    Get
      Return m_OrgUPC_TX
    End Get
  End Property

  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalPrimary_YN() As String
    Get
      Return m_OrgPrimary_YN
    End Get
  End Property

  Public ReadOnly Property OriginalRef_UPC_CD() As String
    Get
      Return m_OrgRef_UPC_CD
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

  Public ReadOnly Property OriginalStoreLiveCloud_UPC_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgStoreLiveCloud_UPC_ID
    End Get
  End Property

  Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
    End Get
  End Property

  ''' <summary>
  ''' The key is the current UPC_ID, so it is Nothing until an id has been assigned or loaded.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return UPC_ID
    End Get
  End Property

#End Region

#Region "Methods"

  Public Sub LoadDataFromDto(ByVal dto As dtoHQUPC)
    ' Shortcut that always accepts the loaded values as the new baseline.
    LoadDataFromDto(dto, True)
  End Sub

  Public Sub LoadDataFromDto(ByVal dto As dtoHQUPC,
                             ByVal Accept As Boolean)
    ' Every column below goes through its setter, so the setter rules apply during the load. For
    ' example, a dto UPC_TX of "" over a Nothing field leaves Nothing.
    StartDataLoad()
    m_Dto = dto
    ' Identity and the deleted flag are taken from the dto before the columns, so the row carries
    ' the dto's bookkeeping as well as its data.
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    UPC_ID = dto.UPC_ID
    UPC_TX = dto.UPC_TX
    Item_ID = dto.Item_ID
    Primary_YN = dto.Primary_YN
    Ref_UPC_CD = dto.Ref_UPC_CD
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    StoreLiveCloud_UPC_ID = dto.StoreLiveCloud_UPC_ID
    StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
    EndDataLoad()
    ' With Accept False, the Org baseline from before the load is kept, so the Original properties
    ' still show the earlier values next to the loaded ones.
    If Accept Then
      AcceptChanges()
    End If
    ' Child dtos are loaded last, after the row's own values and any accept have been applied.
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As dtoHQUPC
    ' A new dto is built on each call, so changes to an earlier returned dto do not affect this
    ' one.
    m_Dto = New dtoHQUPC
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' Only one flag is set, with insertion taking precedence. A row that is both inserted and
    ' changed sends only IsInserted True, and HasChanges stays at the dto's default.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.UPC_ID = UPC_ID
    m_Dto.UPC_TX = UPC_TX
    m_Dto.Item_ID = Item_ID
    m_Dto.Primary_YN = Primary_YN
    m_Dto.Ref_UPC_CD = Ref_UPC_CD
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.StoreLiveCloud_UPC_ID = StoreLiveCloud_UPC_ID
    m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT
    ' Runs after m_Dto has been assigned and filled with the row's columns.
    GetChildDtos()
    Return m_Dto
  End Function

  Public Function GetClone() As HQUPC
    ' The initializer runs after the parameterless New, so LoadNew runs first and each value then
    ' passes through its setter. UPC_ID is copied too, so the clone has the same PkId. IsDeleted,
    ' ParentList, and the Org and Old copies are not carried over.
    Dim clone As HQUPC = New HQUPC With {
      .DtoGUID = System.Guid.NewGuid(),
      .UPC_ID = UPC_ID,
      .UPC_TX = UPC_TX,
      .Item_ID = Item_ID,
      .Primary_YN = Primary_YN,
      .Ref_UPC_CD = Ref_UPC_CD,
      .Creat_DT = Creat_DT,
      .Creat_BY = Creat_BY,
      .Mod_DT = Mod_DT,
      .Mod_BY = Mod_BY,
      .Activ_YN = Activ_YN,
      .StoreLiveCloud_UPC_ID = StoreLiveCloud_UPC_ID,
      .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT
    }
    Return clone
  End Function

#End Region

End Class
