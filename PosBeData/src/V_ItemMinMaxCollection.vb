''' <summary>
''' Holds a bindable list of V_ItemMinMax objects loaded from and saved to the back end as
''' dtoV_ItemMinMax objects. Loads clear the list and fetch DTOs from the DataManager's
''' EmitterDataService if present, otherwise from a PosBeServiceClient that is closed whether or not
''' the call succeeds. Update sends changed, inserted and deleted items, and MergeDtos matches the
''' returned DTOs to local items by DtoGUID, dropping confirmed deletions. GetClone builds a second
''' collection on the same DataManager from per-item clones.
''' </summary>
Public Class V_ItemMinMaxCollection
   Inherits GalriVik.BindingListView(Of V_ItemMinMax)

   ''' <summary>
   ''' LoadDataUsingQuery sends this helper's DataQuery, so it must be configured through Query
   ''' before loading.
   ''' </summary>
   Dim m_QueryHelper As New PosCommon.V_ItemMinMaxQueryHelper
   Dim m_OrderByField As String = ""
   Dim m_DataManager As PosBeData.DataManager

   Sub New(ByVal dm As DataManager)
      m_DataManager = dm
   End Sub

   Sub New()

   End Sub
   Public ReadOnly Property DataManager() As DataManager
      Get
         Return m_DataManager
      End Get
   End Property

   ''' <summary>
   ''' Routes binding-created rows through NewV_ItemMinMax so they get a new GUID, defaults and the
   ''' parent link.
   ''' </summary>
   Protected Overrides Function AddNewCore() As Object
      Return Me.NewV_ItemMinMax
   End Function
   Public Function NewV_ItemMinMax() As V_ItemMinMax
      Return Me.NewV_ItemMinMax(True)
   End Function

   ''' <summary>
   ''' False is used for items about to be filled from a DTO, which supplies the GUID; the item is
   ''' added to the list before it is returned.
   ''' </summary>
   Public Function NewV_ItemMinMax(ByVal LoadDefaults As Boolean) As V_ItemMinMax

      Dim newItem As New V_ItemMinMax
      newItem.ParentList = Me
      If LoadDefaults Then
         newItem.DtoGUID = System.Guid.NewGuid
         newItem.LoadDefaults()
      End If
      Me.Add(newItem)
      Return newItem
   End Function

   Public ReadOnly Property Query() As PosCommon.V_ItemMinMaxQueryHelper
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
   Public Sub LoadDataUsingQuery()

      ' Clearing first makes a reload replace the current rows.
      Me.ClearItems()
      Dim EmitterDataSrvc As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtoList As PosCommon.dtoV_ItemMinMax()
      If EmitterDataSrvc IsNot Nothing Then
         dtoList = EmitterDataSrvc.GetV_ItemMinMaxs(Query.DataQuery, m_DataManager.UserAuth).ToArray
      Else
         Dim DataServiceClient As PosBeServiceClient = m_DataManager.DataService
         Try
             dtoList = DataServiceClient.GetV_ItemMinMaxs(Query.DataQuery, m_DataManager.UserAuth)
         Finally
             ' Runs even when the call throws, leaving the list empty and the exception
             ' propagating.
             DataServiceClient.Close()
         End Try
      End If
      For Each dto As PosCommon.dtoV_ItemMinMax In dtoList
         Me.NewV_ItemMinMax(False).LoadDataFromDto(dto)
      Next
   End Sub

   Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

      Me.ClearItems()
      Dim EmitterDataSrvc As EmitterDataService = m_DataManager.EmitterDataService
      Dim DtoList As PosCommon.dtoV_ItemMinMax()
      If EmitterDataSrvc IsNot Nothing Then
         DtoList = EmitterDataSrvc.GetV_ItemMinMaxWithDetails(Id, m_DataManager.UserAuth).ToArray
      Else
         Dim DataServiceClient As PosBeServiceClient = m_DataManager.DataService
         Try
             DtoList = DataServiceClient.GetV_ItemMinMaxWithDetails(Id, m_DataManager.UserAuth)
         Finally
             DataServiceClient.Close()
         End Try
      End If
      For Each dto As PosCommon.dtoV_ItemMinMax In DtoList
         Me.NewV_ItemMinMax(False).LoadDataFromDto(dto)
      Next
   End Sub

   Public Overrides Sub Update()

      Dim DtoList As New List(Of PosCommon.dtoV_ItemMinMax)
      ' Only items that are changed or newly inserted are sent; untouched ones stay out of the
      ' request.
      DtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
      ' Deleted items sit outside the visible list and must be sent so the server can remove them.
      DtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
      Dim EmitterDataSrvc As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtoList1 As PosCommon.dtoV_ItemMinMax()
      If EmitterDataSrvc IsNot Nothing Then
         dtoList1 = EmitterDataSrvc.UpdateV_ItemMinMaxs(DtoList.ToArray, m_DataManager.UserAuth).ToArray
      Else
         Dim DataServiceClient As PosBeServiceClient = m_DataManager.DataService
         Try
             dtoList1 = DataServiceClient.UpdateV_ItemMinMaxs(DtoList.ToArray, m_DataManager.UserAuth)
         Finally
             DataServiceClient.Close()
         End Try
      End If
      ' The returned DTOs update the existing objects in place, keeping bindings to them intact.
      Me.MergeDtos(dtoList1)
   End Sub

   Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_ItemMinMax())

      For Each dtoV_ItemMinMax As PosCommon.dtoV_ItemMinMax In dtoList
         With dtoV_ItemMinMax
            ' A deleted DTO coming back means the deletion is done, so its pending entry is
            ' dropped from DeletedItems.
            If .IsDeleted Then
               Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
            Else
               Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dtoV_ItemMinMax)
            End If
         End With
      Next
      Return

   End Sub

   Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ItemMinMax

      Dim result As V_ItemMinMax = Nothing
      Dim q = From s In Me Where s.DtoGUID = g Select s
      ' The first item with the GUID wins; with none, a new item without defaults is appended and
      ' then filled from the DTO.
      If q IsNot Nothing AndAlso q.Count > 0 Then
         result = q(0)
      Else
         result = NewV_ItemMinMax(False)
      End If
      Return result
   End Function

   Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

      ' Looping from the end keeps indexes valid after RemoveAt; it stops at the first match.
      For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
         If Me.DeletedItems(i).DtoGUID = g Then
            Me.DeletedItems.RemoveAt(i)
            Return
         End If
      Next
   End Sub

   ''' <summary>
   ''' Pending deletions are not copied, since only the visible items are walked.
   ''' </summary>
   Public Function GetClone() As V_ItemMinMaxCollection

      Dim clone As New V_ItemMinMaxCollection(m_DataManager)
      For Each v_ItemMinMax As V_ItemMinMax In Me
         ' Add is called directly, so no new GUID or defaults are created here; the clone holds
         ' whatever V_ItemMinMax.GetClone copies.
         clone.Add(v_ItemMinMax.GetClone)
      Next
      Return clone
   End Function
End Class
