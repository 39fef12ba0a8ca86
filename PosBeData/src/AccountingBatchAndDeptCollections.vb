' Two bindable collections, one of accounting batches and one of accounting departments, that load
' records from a data service, track edits and send the changes back. Each load method clears the
' list, fetches an array of DTOs and wraps each one in a new member created without defaults.
' Update gathers changed, inserted and deleted members as DTOs and sends them in one call, then
' MergeDtos reconciles the returned DTOs with the list by GUID. The department collection prefers
' the DataManager's EmitterDataService when it is set and otherwise uses the service client. The
' load and update methods dereference the DataManager, so they require the constructor that takes
' one.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports GalriVik
Imports PosCommon

#Region " SessionList "

#Region " AccountingBatchCollection "

Public Class AccountingBatchCollection
  Inherits BindingListView(Of AccountingBatch)

  ''' <summary>
  ''' Its DataQuery is the filter passed to the service by the query-based load methods.
  ''' </summary>
  Private m_QueryHelper As New AccountingBatchQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' Leaves m_DataManager as Nothing, so load and update calls on a collection built this way
  ''' cannot reach a service; GetClone still works.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Routes the binding framework's AddNew through NewAccountingBatch, so rows added from a bound
  ''' grid get a fresh GUID and defaults.
  ''' </summary>
  Protected Overloads Overrides Function AddNewCore() As Object
    Return NewAccountingBatch()
  End Function

  Public Overloads Function NewAccountingBatch() As AccountingBatch
    Return NewAccountingBatch(True)
  End Function

  ''' <summary>
  ''' Pass False when the member will be filled by LoadDataFromDto, which supplies its own GUID and
  ''' values; True gives a new GUID that MergeDtos can later match against the server's reply.
  ''' Either way the member is added to this list before it is returned.
  ''' </summary>
  Public Overloads Function NewAccountingBatch(ByVal LoadDefaults As Boolean) As AccountingBatch
    Dim obj As New AccountingBatch
    With obj
      .ParentList = Me
      If LoadDefaults Then
        .DtoGUID = Guid.NewGuid
        .LoadDefaults()
      End If
    End With
    Me.Add(obj)
    Return obj
  End Function

  Public ReadOnly Property Query() As AccountingBatchQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = value
    End Set
  End Property

  ''' <summary>
  ''' ClearItems runs first, so the results replace the current contents rather than appending; the
  ''' client is closed in Finally even if the call throws.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    'Implementers should use OrderbyField to set the order of the returned data
    Me.ClearItems()
    Dim c As PosBeServiceClient
    c = m_DataManager.DataService
    Dim list As dtoAccountingBatch() = Nothing
    Try
        list = c.GetAccountingBatchs(Query.DataQuery, m_DataManager.UserAuth)
    Finally
        c.Close()
    End Try
    For Each dto As dtoAccountingBatch In list
      Me.NewAccountingBatch(False).LoadDataFromDto(dto)
    Next
  End Sub

  ''' <summary>
  ''' CInt rounds the Decimal to the nearest integer, with halves going to the even neighbour (12.5
  ''' becomes 12, 13.5 becomes 14). It throws OverflowException outside the Integer range.
  ''' </summary>
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems()
    Dim c As PosBeServiceClient
    c = m_DataManager.DataService
    Dim list As dtoAccountingBatch() = Nothing
    Try
        list = c.GetAccountingBatchWithDetails(CInt(Id), m_DataManager.UserAuth)
    Finally
        c.Close()
    End Try
    For Each dto As dtoAccountingBatch In list
      Me.NewAccountingBatch(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Sub LoadDataWithDetailsUsingQuery()
    'Implementers should use OrderbyField to set the order of the returned data
    Me.ClearItems()
    Dim c As PosBeServiceClient
    c = m_DataManager.DataService
    Dim list As dtoAccountingBatch() = Nothing
    Try
        list = c.GetAccountingBatchesWithDetails(Query.DataQuery, m_DataManager.UserAuth)
    Finally
        c.Close()
    End Try
    For Each dto As dtoAccountingBatch In list
      Me.NewAccountingBatch(False).LoadDataFromDto(dto)
    Next
  End Sub

  ''' <summary>
  ''' Sends members where HasChanges or IsInserted is set, followed by everything in DeletedItems,
  ''' in one call. The returned array is merged back so server-side changes reach the bound rows.
  ''' </summary>
  Public Overrides Sub Update()

    Dim WorkList As New List(Of dtoAccountingBatch)
    WorkList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    WorkList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

    Dim c As PosBeServiceClient
    c = m_DataManager.DataService
    Dim list As dtoAccountingBatch() = Nothing
    Try
        list = c.UpdateAccountingBatchs(WorkList.ToArray, m_DataManager.UserAuth)
    Finally
        c.Close()
    End Try
    Me.MergeDtos(list)

  End Sub

  ''' <summary>
  ''' Same as Update, except that only live members whose Accounting_Batch_ID has a value are sent;
  ''' deleted items are sent regardless of ID. Inserted members with no ID stay pending.
  ''' </summary>
  Public Sub UpdateBatchesWithID()

    Dim WorkList As New List(Of dtoAccountingBatch)
    WorkList.AddRange(Me.Where(Function(s) s.Accounting_Batch_ID.HasValue AndAlso (s.HasChanges Or s.IsInserted)).Select(Function(s) s.GetDto))
    WorkList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

    Dim c As PosBeServiceClient
    c = m_DataManager.DataService
    Dim list As dtoAccountingBatch() = Nothing
    Try
        list = c.UpdateAccountingBatchs(WorkList.ToArray, m_DataManager.UserAuth)
    Finally
        c.Close()
    End Try
    Me.MergeDtos(list)

  End Sub

  ''' <summary>
  ''' A DTO flagged deleted removes the matching entry from DeletedItems. Any other DTO refreshes
  ''' the member with the same GUID, or a new member if none matches. For example, a reply holding
  ''' an existing row's GUID updates that row in place, while an unknown GUID appends a row.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList As dtoAccountingBatch())
    For Each dto As dtoAccountingBatch In dtoList
      With dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub

  ''' <summary>
  ''' Where never returns Nothing, so the Count test decides the outcome; Count walks the whole
  ''' list. When GUIDs repeat, the first match wins.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As AccountingBatch
    Dim obj As AccountingBatch = Nothing
    Dim WorkSet = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
    If Not WorkSet Is Nothing AndAlso WorkSet.Count > 0 Then
      obj = WorkSet(0)
    Else
      obj = Me.NewAccountingBatch(False)
    End If
    Return obj
  End Function

  ''' <summary>
  ''' Walks DeletedItems backwards and stops at the first match, so only one entry is removed even
  ''' if the GUID repeats.
  ''' </summary>
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
    For lp As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(lp).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(lp)
        Exit For
      End If
    Next
  End Sub

  ''' <summary>
  ''' The clone shares this collection's DataManager. Cloned members are added with Add rather than
  ''' NewAccountingBatch, so no new GUIDs or defaults are applied.
  ''' </summary>
  Public Function GetClone() As AccountingBatchCollection

    Dim cl As New AccountingBatchCollection(m_DataManager)
    For Each obj As AccountingBatch In Me
      cl.Add(obj.GetClone)
    Next
    Return cl

  End Function

End Class

#End Region
#Region " AccountingDeptCollection "

''' <summary>
''' Mirrors AccountingBatchCollection, but every service call first tries the DataManager's
''' EmitterDataService and offers no ID-filtered update.
''' </summary>
Public Class AccountingDeptCollection
  Inherits BindingListView(Of AccountingDept)

  Private m_QueryHelper As New AccountingDeptQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  Protected Overloads Overrides Function AddNewCore() As Object
    Return NewAccountingDept()
  End Function

  Public Overloads Function NewAccountingDept() As AccountingDept
    Return NewAccountingDept(True)
  End Function

  Public Overloads Function NewAccountingDept(ByVal LoadDefaults As Boolean) As AccountingDept
    Dim obj As New AccountingDept
    With obj
      .ParentList = Me
      If LoadDefaults Then
        .DtoGUID = Guid.NewGuid
        .LoadDefaults()
      End If
    End With
    Me.Add(obj)
    Return obj
  End Function

  Public ReadOnly Property Query() As AccountingDeptQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = value
    End Set
  End Property

  ''' <summary>
  ''' The service client is created and closed only in the fallback branch; the emitter's result is
  ''' converted with ToArray to match the client's array type.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    'Implementers should use OrderbyField to set the order of the returned data
    Me.ClearItems()
    Dim eds As EmitterDataService
    eds = m_DataManager.EmitterDataService
    Dim list As dtoAccountingDept()
    If Not eds Is Nothing Then
      list = eds.GetAccountingDepts(Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      Dim c As PosBeServiceClient
      c = m_DataManager.DataService
      Try
          list = c.GetAccountingDepts(Query.DataQuery, m_DataManager.UserAuth)
      Finally
          c.Close()
      End Try
    End If
    For Each dto As dtoAccountingDept In list
      Me.NewAccountingDept(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    Me.ClearItems()
    Dim eds As EmitterDataService
    eds = m_DataManager.EmitterDataService
    Dim list As dtoAccountingDept()
    If Not eds Is Nothing Then
      ' The emitter receives the Id as a Decimal unchanged, while the client path below converts
      ' it with CInt.
      list = eds.GetAccountingDeptWithDetails(Id, m_DataManager.UserAuth).ToArray
    Else
      Dim c As PosBeServiceClient
      c = m_DataManager.DataService
      Try
          list = c.GetAccountingDeptWithDetails(CInt(Id), m_DataManager.UserAuth)
      Finally
          c.Close()
      End Try
    End If
    For Each dto As dtoAccountingDept In list
      Me.NewAccountingDept(False).LoadDataFromDto(dto)
    Next
  End Sub

  ''' <summary>
  ''' The work list is built the same way as for batches, with changed and inserted members first
  ''' and then deleted ones. The same array goes to whichever service is available.
  ''' </summary>
  Public Overrides Sub Update()

    Dim WorkList As New List(Of dtoAccountingDept)
    WorkList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    WorkList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

    Dim eds As EmitterDataService
    eds = m_DataManager.EmitterDataService
    Dim list As dtoAccountingDept()
    If Not eds Is Nothing Then
      list = eds.UpdateAccountingDepts(WorkList.ToArray, m_DataManager.UserAuth).ToArray
    Else
      Dim c As PosBeServiceClient
      c = m_DataManager.DataService
      Try
          list = c.UpdateAccountingDepts(WorkList.ToArray, m_DataManager.UserAuth)
      Finally
          c.Close()
      End Try
    End If

    Me.MergeDtos(list)

  End Sub

  ''' <summary>
  ''' The reconciliation rules are the same as for batches: deleted DTOs leave DeletedItems, and the
  ''' others update or append members by GUID.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList As dtoAccountingDept())
    For Each dto As dtoAccountingDept In dtoList
      With dto
        If .IsDeleted Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As AccountingDept
    Dim obj As AccountingDept = Nothing
    Dim WorkSet = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)
    If Not WorkSet Is Nothing AndAlso WorkSet.Count > 0 Then
      obj = WorkSet(0)
    Else
      obj = Me.NewAccountingDept(False)
    End If
    Return obj
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
    For lp As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(lp).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(lp)
        Exit For
      End If
    Next
  End Sub

  ''' <summary>
  ''' The clone shares the DataManager, so it uses the same service choice as this collection.
  ''' </summary>
  Public Function GetClone() As AccountingDeptCollection

    Dim cl As New AccountingDeptCollection(m_DataManager)
    For Each obj As AccountingDept In Me
      cl.Add(obj.GetClone)
    Next
    Return cl

  End Function

End Class

#End Region

#End Region
