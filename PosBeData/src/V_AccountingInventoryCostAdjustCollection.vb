''' <summary>
''' Holds a bindable list of V_AccountingInventoryCostAdjust objects and moves them to and from a
''' data service as dto arrays. LoadDataUsingQuery replaces the list with rows fetched through the
''' query helper. Update sends changed, inserted and deleted members to the server, and MergeDtos
''' folds the returned dtos back in by DtoGUID. Each server call goes through the DataManager's
''' EmitterDataService when it is set, and otherwise through its DataService, which is closed
''' afterwards. Members created here carry a ParentList reference to this collection.
''' </summary>
Public Class V_AccountingInventoryCostAdjustCollection
  Inherits GalriVik.BindingListView(Of V_AccountingInventoryCostAdjust)
  Private m_QueryHelper As New PosCommon.V_AccountingInventoryCostAdjustQueryHelper
  Private m_OrderByField As String = ""
  ''' <summary>
  ''' Set only by the DataManager constructor. With the parameterless constructor it stays Nothing,
  ''' so loading and updating need the other constructor.
  ''' </summary>
  Private m_DataManager As DataManager
  'SPECIAL CASE CONSTRUCTORS-----------------------------------------------------------------------------------------------------
  'Special case constructor to pass reference to DMgr
  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub
  Public Sub New()
  End Sub
  'FIELDS------------------------------------------------------------------------------------------------------------------------------
  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property
  'NEW MEMBER CREATION-----------------------------------------------------------------------------------------------------------------
  Protected Overloads Overrides Function AddNewCore() As Object
    Return Me.NewV_AccountingInventoryCostAdjust()
  End Function
  Public Function NewV_AccountingInventoryCostAdjust() As V_AccountingInventoryCostAdjust
    Return Me.NewV_AccountingInventoryCostAdjust(True)
  End Function
  ''' <summary>
  ''' With LoadDefaults False the instance gets no GUID and no defaults, because the callers in this
  ''' class fill it straight away from a dto with LoadDataFromDto.
  ''' </summary>
  Public Function NewV_AccountingInventoryCostAdjust(ByVal LoadDefaults As Boolean) As V_AccountingInventoryCostAdjust
    Dim ninst As New V_AccountingInventoryCostAdjust
    ninst.ParentList = Me
    If LoadDefaults Then
      ninst.DtoGUID = System.Guid.NewGuid()
      ninst.LoadDefaults()
    End If
    Me.Add(ninst)
    Return ninst
  End Function
  'QUERYING METHODS-------------------------------------------------------------------------------------------------------------------
  Public ReadOnly Property Query As PosCommon.V_AccountingInventoryCostAdjustQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property
  Public Property OrderbyField As String
    Get
      Return m_OrderByField
    End Get
    Set(value As String)
      m_OrderByField = value
    End Set
  End Property
  Public Sub LoadDataUsingQuery()
    ' The list is emptied first, so a query that returns no rows leaves it empty instead of
    ' keeping earlier members.
    MyBase.ClearItems()
    Dim ds = m_DataManager.EmitterDataService
    Dim dtoList As PosCommon.dtoV_AccountingInventoryCostAdjust()
    If ds IsNot Nothing Then
      dtoList = ds.GetV_AccountingInventoryCostAdjusts(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            dtoList = .GetV_AccountingInventoryCostAdjusts(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ' Closing in Finally releases the DataService even when the fetch throws.
            .Close()
        End Try
      End With
    End If
    For Each dto In dtoList
      Me.NewV_AccountingInventoryCostAdjust(False).LoadDataFromDto(dto)
    Next
  End Sub
  '-----------------------------------------------------------------------------------------------------------------------------------
  'UPDATE METHODS------------
  Public Overrides Sub Update()
    ' The outgoing batch holds every live member with HasChanges or IsInserted set, plus every
    ' item in the base DeletedItems list. One server call therefore covers inserts, updates and
    ' deletes, and unchanged members are not sent.
    Dim l As New List(Of PosCommon.dtoV_AccountingInventoryCostAdjust)
    'Collect data from modified business objects
    l.AddRange((From s As V_AccountingInventoryCostAdjust In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
    l.AddRange((From dBo As V_AccountingInventoryCostAdjust In MyBase.DeletedItems Select dBo.GetDto))
    'Delegate CRUD operations to server
    Dim ds = m_DataManager.EmitterDataService
    Dim UpdatedData As PosCommon.dtoV_AccountingInventoryCostAdjust()
    If ds IsNot Nothing Then
      UpdatedData = ds.UpdateV_AccountingInventoryCostAdjusts(l.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            UpdatedData = .UpdateV_AccountingInventoryCostAdjusts(l.ToArray(), m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If
    'Synchonize in-memory members with representations returned from db
    Me.MergeDtos(UpdatedData)
  End Sub
  'DATA MERGE METHOD---------------------------------------------------------------
  'Syncs members in-memory with passed dto(s), adds new, deletes obsolete
  Public Overloads Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_AccountingInventoryCostAdjust())
    'Iterate through dtoList
    For Each dto In dtoList
      ' Example: returned dtos A (deleted), B (already in the list) and C (not in the list) remove
      ' A's entry from DeletedItems, reload the existing member B, and append a new member for C.
      With dto
        'Delete any members marked for deletion
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
          Continue For
        End If
        'Sync any returned members with in-memory member, add if new
        Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
      End With
    Next
  End Sub
  'MATCHING METHOD---------------------------------------------------------------------
  'Returns a reference to local member matching the passed guid
  'if none found, adds member to list and returns reference.
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_AccountingInventoryCostAdjust
    Dim ninst As V_AccountingInventoryCostAdjust = Nothing
    Dim q = From s As V_AccountingInventoryCostAdjust In Me Where s.DtoGUID = g Select s
    If q IsNot Nothing AndAlso q.Count > 0 Then
      ninst = q(0)
    Else 'no match, create one.
      ninst = NewV_AccountingInventoryCostAdjust(False)
    End If
    Return ninst
  End Function
  'ADDITIONAL COLLECTION METHODS----------------------------------------------------------------------
  'Member replacement helper method
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Scans from the end and stops at the first hit, so only one entry is removed per call:
    ' DeletedItems holding A, B, A with g = A becomes A, B. If no entry matches, nothing changes.
    For i = (MyBase.DeletedItems.Count - 1) To 0 Step -1
      If MyBase.DeletedItems(i).DtoGUID = g Then
        MyBase.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub
  'Clone
  Public Function GetClone() As V_AccountingInventoryCostAdjustCollection
    ' The copy shares this collection's DataManager but starts with a fresh query helper and an
    ' empty OrderbyField. Its members are cloned one by one through their own GetClone.
    Dim nlist As New V_AccountingInventoryCostAdjustCollection(m_DataManager)
    For Each dbo As V_AccountingInventoryCostAdjust In Me
      nlist.Add(dbo.GetClone)
    Next
    Return nlist
  End Function
End Class
