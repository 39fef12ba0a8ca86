''' <summary>
''' Keeps an editable, bindable list of V_AccountingInventoryCount members in step with a
''' server-side data service. Rows arrive as dto arrays from a query and become members through
''' LoadDataFromDto. Edits leave as one dto batch from Update, and the server's reply is merged back
''' by DtoGUID so that members and deleted entries match what was stored. The DataManager passed at
''' construction supplies the service, the UserAuth value sent with every call, and the choice
''' between its emitter service and its closable DataService.
''' </summary>
Public Class V_AccountingInventoryCountCollection
  Inherits GalriVik.BindingListView(Of V_AccountingInventoryCount)
  ''' <summary>
  ''' The query helper is created with the collection and never replaced. LoadDataUsingQuery sends
  ''' its DataQuery to the server.
  ''' </summary>
  Private m_QueryHelper As New PosCommon.V_AccountingInventoryCountQueryHelper
  Private m_OrderByField As String = ""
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
    ' New rows added through binding go through the parameterless overload, which loads defaults
    ' and assigns a new GUID.
    Return Me.NewV_AccountingInventoryCount()
  End Function
  Public Function NewV_AccountingInventoryCount() As V_AccountingInventoryCount
    Return Me.NewV_AccountingInventoryCount(True)
  End Function
  Public Function NewV_AccountingInventoryCount(ByVal LoadDefaults As Boolean) As V_AccountingInventoryCount
    Dim ninst As New V_AccountingInventoryCount
    ninst.ParentList = Me
    If LoadDefaults Then
      ninst.DtoGUID = System.Guid.NewGuid()
      ninst.LoadDefaults()
    End If
    Me.Add(ninst)
    Return ninst
  End Function
  'QUERYING METHODS-------------------------------------------------------------------------------------------------------------------
  Public ReadOnly Property Query As PosCommon.V_AccountingInventoryCountQueryHelper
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
    MyBase.ClearItems()
    Dim ds = m_DataManager.EmitterDataService
    Dim dtoList As PosCommon.dtoV_AccountingInventoryCount()
    If ds IsNot Nothing Then
      ' The emitter service is used when the DataManager has one. Otherwise the DataService is
      ' used for this single call and then closed.
      dtoList = ds.GetV_AccountingInventoryCounts(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            dtoList = .GetV_AccountingInventoryCounts(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If
    For Each dto In dtoList
      Me.NewV_AccountingInventoryCount(False).LoadDataFromDto(dto)
    Next
  End Sub
  '-----------------------------------------------------------------------------------------------------------------------------------
  'UPDATE METHODS------------
  Public Overrides Sub Update()
    Dim l As New List(Of PosCommon.dtoV_AccountingInventoryCount)
    'Collect data from modified business objects
    l.AddRange((From s As V_AccountingInventoryCount In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
    ' Deleted members are sent as dtos too, so the server sees them in the same batch as the
    ' changed rows.
    l.AddRange((From dBo As V_AccountingInventoryCount In MyBase.DeletedItems Select dBo.GetDto))
    'Delegate CRUD operations to server
    Dim ds = m_DataManager.EmitterDataService
    Dim UpdatedData As PosCommon.dtoV_AccountingInventoryCount()
    If ds IsNot Nothing Then
      UpdatedData = ds.UpdateV_AccountingInventoryCounts(l.ToArray(), m_DataManager.UserAuth).ToArray()
    Else
      With m_DataManager.DataService
        Try
            UpdatedData = .UpdateV_AccountingInventoryCounts(l.ToArray(), m_DataManager.UserAuth)
        Finally
            ' Closed in Finally so a failed update still releases the service. The exception then
            ' skips MergeDtos, leaving local members unmerged.
            .Close()
        End Try
      End With
    End If
    'Synchonize in-memory members with representations returned from db
    Me.MergeDtos(UpdatedData)
  End Sub
  'DATA MERGE METHOD---------------------------------------------------------------
  'Syncs members in-memory with passed dto(s), adds new, deletes obsolete
  Public Overloads Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_AccountingInventoryCount())
    'Iterate through dtoList
    For Each dto In dtoList
      ' A dto flagged IsDeleted only drops its entry from DeletedItems and never creates a member.
      ' Every other dto updates or adds a live member.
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
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_AccountingInventoryCount
    Dim ninst As V_AccountingInventoryCount = Nothing
    ' Matching is by DtoGUID alone, through a linear scan over the list.
    Dim q = From s As V_AccountingInventoryCount In Me Where s.DtoGUID = g Select s
    If q IsNot Nothing AndAlso q.Count > 0 Then
      ninst = q(0)
    Else 'no match, create one.
      ' A fresh member gets no defaults or new GUID here. The LoadDataFromDto call in MergeDtos
      ' fills it.
      ninst = NewV_AccountingInventoryCount(False)
    End If
    Return ninst
  End Function
  'ADDITIONAL COLLECTION METHODS----------------------------------------------------------------------
  'Member replacement helper method
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Walks DeletedItems from last to first, removes the first match it meets, then exits, which
    ' also keeps the indices valid after RemoveAt.
    For i = (MyBase.DeletedItems.Count - 1) To 0 Step -1
      If MyBase.DeletedItems(i).DtoGUID = g Then
        MyBase.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub
  'Clone
  Public Function GetClone() As V_AccountingInventoryCountCollection
    ' Members are added to the copy through Add, not NewV_AccountingInventoryCount, so no defaults
    ' or GUIDs are generated for them.
    Dim nlist As New V_AccountingInventoryCountCollection(m_DataManager)
    For Each dbo As V_AccountingInventoryCount In Me
      nlist.Add(dbo.GetClone)
    Next
    Return nlist
  End Function
End Class
