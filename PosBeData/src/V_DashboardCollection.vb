Imports GalriVik

''' <summary>
''' Bindable list of dashboard rows. Unlike the other lists, it always uses the remote client and
''' has no load by id.
''' </summary>
Public Class V_DashboardCollection
  Inherits BindingListView(Of V_Dashboard)

  Private m_QueryHelper As New PosCommon.V_DashboardQueryHelper
  Private m_OrderByField As String = ""

  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  Public Sub New()
    'for Serialization
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property
  ''' <summary>
  ''' Rows added through binding take the defaults path and get a fresh GUID.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_Dashboard()
  End Function

  Public Function NewV_Dashboard() As V_Dashboard
    Return NewV_Dashboard(True)
  End Function

  Public Function NewV_Dashboard(ByVal LoadDefaults As Boolean) As V_Dashboard
    Dim NewV_DashboardO As New V_Dashboard
    NewV_DashboardO.ParentList = Me
    ' Rows filled from server data pass False, so neither a new GUID nor defaults are set here.
    If LoadDefaults Then
      NewV_DashboardO.DtoGUID = System.Guid.NewGuid()
      NewV_DashboardO.LoadDefaults()
    End If
    Me.Add(NewV_DashboardO)
    Return NewV_DashboardO
  End Function

  Public ReadOnly Property Query As PosCommon.V_DashboardQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    ' The list is cleared before the fetch, so if the call throws, the list is left empty.
    Me.ClearItems()

    Dim client As PosBeServiceClient = m_DataManager.DataService()
    Dim dtoList() As PosCommon.dtoV_Dashboard = Nothing
    Try
        dtoList = client.GetV_Dashboards(Query.DataQuery, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    For Each dto As PosCommon.dtoV_Dashboard In dtoList
      Me.NewV_Dashboard(False).LoadDataFromDto(dto)
    Next
  End Sub
  Public Overrides Sub Update()
    ' Changed, inserted and deleted rows go in one batch. The call is made even when the batch is
    ' empty.
    Dim UpdateList As New List(Of PosCommon.dtoV_Dashboard)
    'first add all the changed items 
    UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
    'now add the deleted ones
    UpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
    'send the updates to the server. 
    Dim client As PosBeServiceClient = m_DataManager.DataService()
    Dim dl As PosCommon.dtoV_Dashboard() = Nothing
    Try
        dl = client.UpdateV_Dashboards(UpdateList.ToArray, m_DataManager.UserAuth)
    Finally
        client.Close()
    End Try
    ' Merging the answer puts server-set values into the local rows and removes confirmed deletes
    ' from DeletedItems.
    MergeDtos(dl)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_Dashboard())
    'Call this method with updated data objects returned from the server. 
    'It will sync the new data with the objects in this collection

    For Each dto As PosCommon.dtoV_Dashboard In dtoList
      With dto
        If .IsDeleted Then
          'if this one is marked as deleted then Get rid of it in the collection
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Dim obj As V_Dashboard
          obj = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
          obj.LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Dashboard
    Dim ReturnMember As V_Dashboard = Nothing
    ' The query is deferred: Count runs it once and the index runs it again. With duplicate GUIDs
    ' the first match wins.
    Dim ExistingMember = From s In Me Where s.DtoGUID = g Select s
    If ExistingMember IsNot Nothing AndAlso ExistingMember.Count > 0 Then
      ReturnMember = ExistingMember(0)
    Else
      ReturnMember = Me.NewV_Dashboard(False)
    End If
    Return ReturnMember
  End Function
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    'When we try and update the server with deleted items we don't want to try again later when there are no changes. 
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  Public Function GetClone() As V_DashboardCollection
    Dim ReturnList As New V_DashboardCollection(m_DataManager)
    For Each iObj As V_Dashboard In Me
      ' Added with Add rather than NewV_Dashboard, so this method sets no ParentList, GUID or
      ' defaults.
      ReturnList.Add(iObj.GetClone)
    Next
    Return ReturnList
  End Function

End Class
