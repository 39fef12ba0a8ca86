' Holds one accounting batch row as an editable object that owns a collection of accounting
' entries. Data comes in through the field-wise constructor or through LoadDataFromDto.
' LoadDataFromDto sets each property through its change-checking setter, accepts the values as the
' Original baseline, then merges any entry DTOs into the child collection. Data goes out through
' GetDto, which builds a fresh DTO and attaches only the entries that are inserted, changed or
' deleted. BeginEdit and CancelEdit keep a second, separate snapshot of the same fields so that an
' edit can be rolled back.
Imports GalriVik
Imports PosCommon
Public Class AccountingBatch
  Inherits BaseBizDataObject

#Region " General Declarations "

  ''' <summary>
  ''' Both constructors create this collection with this batch as its owner, and LoadNew registers
  ''' it in ChildCollections; GetChildDtos and LoadDataInChildDtos read and fill it.
  ''' </summary>
  Private m_AccountingEntries As AccountingEntryCollection
  ''' <summary>
  ''' Holds the last DTO loaded or built. LoadDataInChildDtos reads its AccountingEntries and
  ''' GetChildDtos writes them, so it must be set before either of them runs.
  ''' </summary>
  Private m_Dto As dtoAccountingBatch
  Private m_Accounting_Batch_ID As Decimal?
  Private m_Batch_Name_TX As String
  Private m_Batch_DT As Date?
  Private m_Import_DT As Date?
  Private m_Imported_YN As String
  Private m_Creat_DT As Date?
  Private m_Creat_BY As String
  Private m_Mod_DT As Date?
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  Private m_Accounting_Link_ID As String

#End Region

#Region " Standard BeData Procedures/Properties "
  ''' <summary>
  ''' Goes through the Activ_YN setter, so a change notification fires if the current value is null,
  ''' empty or differs from "Y".
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    Activ_YN = "Y"
  End Sub
  ''' <summary>
  ''' Reads m_AccountingEntries at call time, so it must run after the collection is created;
  ''' otherwise Nothing would be registered as a child collection.
  ''' </summary>
  Public Overrides Sub LoadNew()
    Me.ChildCollections.Add(m_AccountingEntries)
  End Sub
  ''' <summary>
  ''' Sends only the entries that need saving: inserted or changed ones first, then those in
  ''' DeletedItems, and unchanged entries are left out. For example, with five entries where one
  ''' changed, one is new and one was removed, the array holds three DTOs. m_Dto must already be
  ''' set, which GetDto does before calling this.
  ''' </summary>
  Public Overrides Sub GetChildDtos()
    Dim items As New List(Of dtoAccountingEntry)
    items.AddRange(From itm In Me.AccountingEntries Where itm.HasChanges = True Or itm.IsInserted = True Select itm.GetDto())
    items.AddRange(From i In Me.AccountingEntries.DeletedItems Select i.GetDto())
    m_Dto.AccountingEntries = items.ToArray
  End Sub
  ''' <summary>
  ''' A DTO with no entry array leaves the current entries as they are instead of clearing them.
  ''' </summary>
  Public Overrides Sub LoadDataInChildDtos()
    If Not m_Dto.AccountingEntries Is Nothing Then
      Me.AccountingEntries.MergeDtos(m_Dto.AccountingEntries)
    End If
  End Sub
  Public Property AccountingEntries() As AccountingEntryCollection
    Get
      Return m_AccountingEntries
    End Get
    Set(ByVal value As AccountingEntryCollection)
      m_AccountingEntries = value
    End Set
  End Property

#End Region

#Region " Constructor and Clone "
  ''' <summary>
  ''' A plain flag kept only on this object; it is not copied into the DTO, the edit snapshot or a
  ''' clone.
  ''' </summary>
  Public Property Selected As Boolean
    Get
      Return _Selected
    End Get
    Set(value As Boolean)
      _Selected = value
    End Set
  End Property

    Private _Selected As Boolean
    Public Sub New()
    ' The collection must exist before LoadNew runs, because LoadNew adds it to ChildCollections.
    m_AccountingEntries = New AccountingEntryCollection(Me)
    LoadNew()
  End Sub

  Public Sub New(ByVal nAccounting_Batch_ID As Decimal?,
  ByVal nBatch_Name_TX As String,
  ByVal nBatch_DT As Date?,
  ByVal nImport_DT As Date?,
  ByVal nImported_YN As String,
  ByVal nCreat_DT As Date?,
  ByVal nCreat_BY As String,
  ByVal nMod_DT As Date?,
  ByVal nMod_BY As String,
  ByVal nActiv_YN As String,
  ByVal nAccounting_Link_ID As String
    )
    ' This constructor calls LoadNew after creating the entry collection, so it is added to
    ' ChildCollections. Fields are written directly, so no notifications fire, and the
    ' Original properties stay empty until AcceptChanges.
    m_AccountingEntries = New AccountingEntryCollection(Me)
    LoadNew()

    m_Accounting_Batch_ID = nAccounting_Batch_ID
    m_Batch_Name_TX = nBatch_Name_TX
    m_Batch_DT = nBatch_DT
    m_Import_DT = nImport_DT
    m_Imported_YN = nImported_YN
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Accounting_Link_ID = nAccounting_Link_ID

  End Sub

#End Region

#Region " Properties "
  ''' <summary>
  ''' CancelEdit uses this list to drop an unsaved new batch from it.
  ''' </summary>
  Friend m_ParentList As AccountingBatchCollection
  Public Property ParentList() As AccountingBatchCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As AccountingBatchCollection)
      m_ParentList = Value
    End Set
  End Property

  ''' <summary>
  ''' Copies each current field into the Org fields that the Original properties return, then lets
  ''' the base class finish. After this call, the Original values equal the current ones until a
  ''' property changes again.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
    m_OrgBatch_Name_TX = m_Batch_Name_TX
    m_OrgBatch_DT = m_Batch_DT
    m_OrgImport_DT = m_Import_DT
    m_OrgImported_YN = m_Imported_YN
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgAccounting_Link_ID = m_Accounting_Link_ID
    Call MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Takes the snapshot only on the first call, so repeated calls during an edit keep the values
  ''' from when the edit began. These Old fields are separate from the Org baseline that
  ''' AcceptChanges writes.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      'Store all property values
      m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
      m_OldBatch_Name_TX = m_Batch_Name_TX
      m_OldBatch_DT = m_Batch_DT
      m_OldImport_DT = m_Import_DT
      m_OldImported_YN = m_Imported_YN
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldAccounting_Link_ID = m_Accounting_Link_ID
    End If
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the fields directly, so no property change notifications fire for the rollback.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      'Restore all property values
      m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
      m_Batch_Name_TX = m_OldBatch_Name_TX
      m_Batch_DT = m_OldBatch_DT
      m_Import_DT = m_OldImport_DT
      m_Imported_YN = m_OldImported_YN
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Accounting_Link_ID = m_OldAccounting_Link_ID
    End If
    ' Runs even when no edit was open, so a new object that has a parent list is removed from that
    ' list on any cancel.
    If m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
    m_Editing = False
  End Sub


  ''' <summary>
  ''' Copied to and from the DTO unchanged, while GetClone gives the copy a fresh value.
  ''' </summary>
  Public Property DtoGUID As Guid
  Public Property Accounting_Batch_ID() As Decimal?
    Get
      ' Returns a new nullable holding the same value, or Nothing when unset.
      If m_Accounting_Batch_ID Is Nothing Then
        Return Nothing
      Else
        Return New Decimal?(CType(m_Accounting_Batch_ID, Decimal))
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Writes and notifies only on a real change: null to a value, a value to null, or one value
      ' to a different one. Setting 5 when it already holds 5 does nothing, and neither does
      ' Nothing over Nothing.
      If Not Value Is Nothing And m_Accounting_Batch_ID Is Nothing Then
        m_Accounting_Batch_ID = Value
        NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf Not m_Accounting_Batch_ID Is Nothing And Value Is Nothing Then
        m_Accounting_Batch_ID = Value
        NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf Not Value Is Nothing AndAlso Not m_Accounting_Batch_ID Is Nothing _
      AndAlso Not Value.Equals(m_Accounting_Batch_ID) Then
        m_Accounting_Batch_ID = Value
        NotifyPropertyChanged("Accounting_Batch_ID")
      End If
    End Set
  End Property

  Public Property Batch_Name_TX() As String
    Get
      Return m_Batch_Name_TX
    End Get
    Set(ByVal Value As String)
      ' Treats null and empty as the same. If the field is Nothing and "" is set, no branch
      ' matches and the field stays Nothing; if it is "" and Nothing is set, it stays "".
      ' Non-empty values are compared with String.Equals, which is case-sensitive, so "y"
      ' replacing "Y" is stored and notifies.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Batch_Name_TX) Then
        m_Batch_Name_TX = Value
        NotifyPropertyChanged("Batch_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Batch_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Batch_Name_TX = Value
        NotifyPropertyChanged("Batch_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Batch_Name_TX) _
      AndAlso Not Value.Equals(m_Batch_Name_TX) Then
        m_Batch_Name_TX = Value
        NotifyPropertyChanged("Batch_Name_TX")
      End If
    End Set
  End Property

  Public Property Batch_DT() As Date?
    Get
      If m_Batch_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(CType(m_Batch_DT, Date))
      End If
    End Get
    Set(ByVal Value As Date?)
      ' Uses the same three-way check as Accounting_Batch_ID. Two dates count as equal only when
      ' the time of day also matches, so a value that differs only by time is stored and notifies.
      If Not Value Is Nothing And m_Batch_DT Is Nothing Then
        m_Batch_DT = Value
        NotifyPropertyChanged("Batch_DT")
      ElseIf Not m_Batch_DT Is Nothing And Value Is Nothing Then
        m_Batch_DT = Value
        NotifyPropertyChanged("Batch_DT")
      ElseIf Not Value Is Nothing AndAlso Not m_Batch_DT Is Nothing _
      AndAlso Not Value.Equals(m_Batch_DT) Then
        m_Batch_DT = Value
        NotifyPropertyChanged("Batch_DT")
      End If
    End Set
  End Property

  Public Property Import_DT() As Date?
    Get
      If m_Import_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(CType(m_Import_DT, Date))
      End If
    End Get
    Set(ByVal Value As Date?)
      If Not Value Is Nothing And m_Import_DT Is Nothing Then
        m_Import_DT = Value
        NotifyPropertyChanged("Import_DT")
      ElseIf Not m_Import_DT Is Nothing And Value Is Nothing Then
        m_Import_DT = Value
        NotifyPropertyChanged("Import_DT")
      ElseIf Not Value Is Nothing AndAlso Not m_Import_DT Is Nothing _
      AndAlso Not Value.Equals(m_Import_DT) Then
        m_Import_DT = Value
        NotifyPropertyChanged("Import_DT")
      End If
    End Set
  End Property

  Public Property Imported_YN() As String
    Get
      Return m_Imported_YN
    End Get
    Set(ByVal Value As String)
      ' Follows the same null-equals-empty rule as Batch_Name_TX, so clearing to "" or to Nothing
      ' counts as one change, and switching between the two does not count.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Imported_YN) Then
        m_Imported_YN = Value
        NotifyPropertyChanged("Imported_YN")
      ElseIf Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(Value) Then
        m_Imported_YN = Value
        NotifyPropertyChanged("Imported_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) _
      AndAlso Not Value.Equals(m_Imported_YN) Then
        m_Imported_YN = Value
        NotifyPropertyChanged("Imported_YN")
      End If
    End Set
  End Property

  Public Property Creat_DT() As Date?
    Get
      If m_Creat_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(CType(m_Creat_DT, Date))
      End If
    End Get
    Set(ByVal Value As Date?)
      ' Follows the same three-way nullable check, so loading an unchanged creation date raises no
      ' notification.
      If Not Value Is Nothing And m_Creat_DT Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Not m_Creat_DT Is Nothing And Value Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Not Value Is Nothing AndAlso Not m_Creat_DT Is Nothing _
      AndAlso Not Value.Equals(m_Creat_DT) Then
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
      ' Follows the same string rule; the stored value keeps whichever of "" or Nothing it held
      ' first when set to the other.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) _
      AndAlso Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  Public Property Mod_DT() As Date?
    Get
      If m_Mod_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(CType(m_Mod_DT, Date))
      End If
    End Get
    Set(ByVal Value As Date?)
      If Not Value Is Nothing And m_Mod_DT Is Nothing Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Not m_Mod_DT Is Nothing And Value Is Nothing Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Not Value Is Nothing AndAlso Not m_Mod_DT Is Nothing _
      AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) _
      AndAlso Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      ' LoadDefaults relies on this setter; setting "Y" over "Y" does nothing.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) _
      AndAlso Not Value.Equals(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  Public Property Accounting_Link_ID() As String
    Get
      Return m_Accounting_Link_ID
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
        m_Accounting_Link_ID = Value
        NotifyPropertyChanged("Accounting_Link_ID")
      ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
        m_Accounting_Link_ID = Value
        NotifyPropertyChanged("Accounting_Link_ID")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) _
      AndAlso Not Value.Equals(m_Accounting_Link_ID) Then
        m_Accounting_Link_ID = Value
        NotifyPropertyChanged("Accounting_Link_ID")
      End If
    End Set
  End Property

#Region " Original Properties "
  ''' <summary>
  ''' This snapshot is taken by BeginEdit and restored by CancelEdit.
  ''' </summary>
  Private m_OldAccounting_Batch_ID As Decimal?
  Private m_OldBatch_Name_TX As String
  Private m_OldBatch_DT As Date?
  Private m_OldImport_DT As Date?
  Private m_OldImported_YN As String
  Private m_OldCreat_DT As Date?
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Date?
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String
  Private m_OldAccounting_Link_ID As String

  ''' <summary>
  ''' This baseline is written only by AcceptChanges and exposed read-only through the Original
  ''' properties. The constructors leave it Nothing, and it stays that way until AcceptChanges first
  ''' runs.
  ''' </summary>
  Private m_OrgAccounting_Batch_ID As Decimal?
  Private m_OrgBatch_Name_TX As String
  Private m_OrgBatch_DT As Date?
  Private m_OrgImport_DT As Date?
  Private m_OrgImported_YN As String
  Private m_OrgCreat_DT As Date?
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Date?
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String
  Private m_OrgAccounting_Link_ID As String

  Public ReadOnly Property OriginalAccounting_Batch_ID() As Decimal?
    Get
      Return m_OrgAccounting_Batch_ID
    End Get
  End Property
  Public ReadOnly Property OriginalBatch_Name_TX() As String
    Get
      Return m_OrgBatch_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalBatch_DT() As Date?
    Get
      Return m_OrgBatch_DT
    End Get
  End Property
  Public ReadOnly Property OriginalImport_DT() As Date?
    Get
      Return m_OrgImport_DT
    End Get
  End Property
  Public ReadOnly Property OriginalImported_YN() As String
    Get
      Return m_OrgImported_YN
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
  Public ReadOnly Property OriginalAccounting_Link_ID() As String
    Get
      Return m_OrgAccounting_Link_ID
    End Get
  End Property
#End Region

  ''' <summary>
  ''' Boxes the nullable ID, so a batch with no ID yet returns Nothing.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Accounting_Batch_ID
    End Get
  End Property

  ''' <summary>
  ''' Accepts by default, so the loaded values become the Original baseline.
  ''' </summary>
  Public Shadows Sub LoadDataFromDto(dto As dtoAccountingBatch)
    Call LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' dto must not be Nothing, because its DtoGUID is read at once. Values go through the setters,
  ''' so a string field holding "" stays "" when the DTO has Nothing for it. With Accept set to
  ''' False, the Org fields keep their earlier contents.
  ''' </summary>
  Public Shadows Sub LoadDataFromDto(dto As dtoAccountingBatch, Accept As Boolean)
    Me.StartDataLoad()
    ' Stored so that LoadDataInChildDtos at the end reads this DTO's entries.
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted

    Me.Accounting_Batch_ID = dto.Accounting_Batch_ID
    Me.Batch_Name_TX = dto.Batch_Name_TX
    Me.Batch_DT = dto.Batch_DT
    Me.Import_DT = dto.Import_DT
    Me.Imported_YN = dto.Imported_YN
    Me.Creat_DT = dto.Creat_DT
    Me.Creat_BY = dto.Creat_BY
    Me.Mod_DT = dto.Mod_DT
    Me.Mod_BY = dto.Mod_BY
    Me.Activ_YN = dto.Activ_YN
    Me.Accounting_Link_ID = dto.Accounting_Link_ID

    Me.EndDataLoad()
    ' Accepting happens before the entry DTOs are merged, so the child merge comes after the
    ' batch's own baseline is set.
    If Accept Then Me.AcceptChanges()
    Call LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new DTO on every call and replaces m_Dto with it, so GetChildDtos attaches the
  ''' entries to this DTO.
  ''' </summary>
  Public Function GetDto() As dtoAccountingBatch
    m_Dto = New dtoAccountingBatch()
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' Inserted takes precedence: an inserted batch that also has edits sets only IsInserted, which
    ' leaves HasChanges at its default on the DTO.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If

    m_Dto.Accounting_Batch_ID = Me.Accounting_Batch_ID
    m_Dto.Batch_Name_TX = Me.Batch_Name_TX
    m_Dto.Batch_DT = Me.Batch_DT
    m_Dto.Import_DT = Me.Import_DT
    m_Dto.Imported_YN = Me.Imported_YN
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Activ_YN = Me.Activ_YN
    m_Dto.Accounting_Link_ID = Me.Accounting_Link_ID
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Copies only the scalar fields, through their setters, into a batch made by the parameterless
  ''' constructor. The clone therefore has an empty entry collection, no parent list, no copied
  ''' IsDeleted or Selected, Original values of Nothing, and a new DtoGUID.
  ''' </summary>
  Public Function GetClone() As AccountingBatch
    Return New AccountingBatch With {
    .DtoGUID = System.Guid.NewGuid(),
        .Accounting_Batch_ID = Me.Accounting_Batch_ID,
        .Batch_Name_TX = Me.Batch_Name_TX,
        .Batch_DT = Me.Batch_DT,
        .Import_DT = Me.Import_DT,
        .Imported_YN = Me.Imported_YN,
        .Creat_DT = Me.Creat_DT,
        .Creat_BY = Me.Creat_BY,
        .Mod_DT = Me.Mod_DT,
        .Mod_BY = Me.Mod_BY,
        .Activ_YN = Me.Activ_YN,
        .Accounting_Link_ID = Me.Accounting_Link_ID
        }

  End Function

#End Region

End Class
