''' <summary>
''' Holds a bindable list of V_ItemLocator objects and moves them to and from the back end as
''' dtoV_ItemLocator objects. Each load clears the list and then fetches DTOs from the DataManager's
''' EmitterDataService when it has one. Otherwise it uses a PosBeServiceClient, which is closed in a
''' Finally block. Update sends changed, inserted and deleted items and merges the returned DTOs
''' back by DtoGUID, the key that ties a local item to its server result. UpdatePurchaseTool is a
''' separate save path that only uses the service client, stamps PurchaseWarehouseId on each DTO and
''' accepts changes locally instead of merging. The parameterless constructor leaves m_DataManager
''' Nothing, so loading and saving need the constructor that takes a DataManager.
''' </summary>
Public Class V_ItemLocatorCollection
   Inherits GalriVik.BindingListView(Of V_ItemLocator)

   ''' <summary>
   ''' Its DataQuery is what LoadDataUsingQuery sends, so callers set up filters through Query
   ''' before loading.
   ''' </summary>
   Dim m_QueryHelper As New PosCommon.V_ItemLocatorQueryHelper
   Dim m_OrderByField As String = ""
   Dim m_DataManager As PosBeData.DataManager

   Public Property PurchaseOrderDetails As PurchaseOrderDtlCollection
   ''' <summary>
   ''' Copied onto every DTO sent by UpdatePurchaseTool, replacing the item's own warehouse; if
   ''' Nothing, Nothing is sent.
   ''' </summary>
   Public Property PurchaseWarehouseId As Decimal?
   Public Property UseCaseQty As Boolean = True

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
   ''' Rows added through data binding go through NewV_ItemLocator, so they get a fresh GUID,
   ''' defaults and the parent link.
   ''' </summary>
   Protected Overrides Function AddNewCore() As Object
      Return Me.NewV_ItemLocator
   End Function
   Public Function NewV_ItemLocator() As V_ItemLocator
      Return Me.NewV_ItemLocator(True)
   End Function

   ''' <summary>
   ''' Pass True for user-created rows; pass False when the item will be filled from a DTO, which
   ''' brings its own GUID. The item is already in the list on return, so callers must not Add it
   ''' again.
   ''' </summary>
   Public Function NewV_ItemLocator(ByVal LoadDefaults As Boolean) As V_ItemLocator

      Dim newItem As New V_ItemLocator
      newItem.ParentList = Me
      If LoadDefaults Then
         newItem.DtoGUID = System.Guid.NewGuid
         newItem.LoadDefaults()
      End If
      Me.Add(newItem)
      Return newItem
   End Function

   Public ReadOnly Property Query() As PosCommon.V_ItemLocatorQueryHelper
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

      ' Clearing first makes a reload replace the contents rather than append to them.
      Me.ClearItems()
      Dim EmitterDataSrvc As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtoList As PosCommon.dtoV_ItemLocator()
      If EmitterDataSrvc IsNot Nothing Then
         ' ToArray makes both branches yield the same array type for the loop below.
         dtoList = EmitterDataSrvc.GetV_ItemLocators(Query.DataQuery, m_DataManager.UserAuth).ToArray
      Else
         Dim DataServiceClient As PosBeServiceClient = m_DataManager.DataService
         Try
             dtoList = DataServiceClient.GetV_ItemLocators(Query.DataQuery, m_DataManager.UserAuth)
         Finally
             ' The client is closed even when the call throws; the exception then propagates and
             ' the list stays empty.
             DataServiceClient.Close()
         End Try
      End If
      For Each dto As PosCommon.dtoV_ItemLocator In dtoList
         ' False skips the new GUID and defaults, since LoadDataFromDto supplies the item's state.
         Me.NewV_ItemLocator(False).LoadDataFromDto(dto)
      Next
   End Sub

   Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

      Me.ClearItems()
      Dim EmitterDataSrvc As EmitterDataService = m_DataManager.EmitterDataService
      Dim DtoList As PosCommon.dtoV_ItemLocator()
      If EmitterDataSrvc IsNot Nothing Then
         DtoList = EmitterDataSrvc.GetV_ItemLocatorWithDetails(Id, m_DataManager.UserAuth).ToArray
      Else
         Dim DataServiceClient As PosBeServiceClient = m_DataManager.DataService
         Try
             DtoList = DataServiceClient.GetV_ItemLocatorWithDetails(Id, m_DataManager.UserAuth)
         Finally
             DataServiceClient.Close()
         End Try
      End If
      For Each dto As PosCommon.dtoV_ItemLocator In DtoList
         Me.NewV_ItemLocator(False).LoadDataFromDto(dto)
      Next
   End Sub

   Public Overrides Sub Update()

      Dim DtoList As New List(Of PosCommon.dtoV_ItemLocator)
      ' Unchanged items are left out; with one edited, one new and two deleted items, four DTOs
      ' are sent.
      DtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
      ' Deleted items are kept apart from the visible list, so they are added here to let the
      ' server remove them.
      DtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
      Dim EmitterDataSrvc As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtoList1 As PosCommon.dtoV_ItemLocator()
      If EmitterDataSrvc IsNot Nothing Then
         dtoList1 = EmitterDataSrvc.UpdateV_ItemLocators(DtoList.ToArray, m_DataManager.UserAuth).ToArray
      Else
         Dim DataServiceClient As PosBeServiceClient = m_DataManager.DataService
         Try
             dtoList1 = DataServiceClient.UpdateV_ItemLocators(DtoList.ToArray, m_DataManager.UserAuth)
         Finally
             DataServiceClient.Close()
         End Try
      End If
      ' Merging by GUID refreshes the same objects the UI is bound to instead of reloading.
      Me.MergeDtos(dtoList1)
   End Sub
   Public Sub UpdatePurchaseTool()

      Dim DtoList As New List(Of PosCommon.dtoV_ItemLocator)
      For Each dBo As V_ItemLocator In Me
         If dBo.HasChanges Or dBo.IsInserted Then
            Dim dto As PosCommon.dtoV_ItemLocator = dBo.GetDto
            ' These assignments overwrite whatever GetDto put in these DTO fields with the current
            ' item values and the purchase warehouse.
            dto.Warehouse_ID = PurchaseWarehouseId
            dto.Case_Qty_NR = dBo.Case_Qty_NR
            dto.Order_Max_Nr = dBo.Order_Max_Nr
            dto.Order_Min_Nr = dBo.Order_Min_Nr
            dto.Vendor_ID = dBo.Vendor_ID
            dto.Catalog_Cost_NR = dBo.Catalog_Cost_NR
            dto.MinMax_End_Date = dBo.MinMax_End_Dt
            dto.MinMax_Start_Date = dBo.MinMax_Start_Dt
            DtoList.Add(dto)
         End If
      Next
      Dim DataServiceClient As PosBeServiceClient = m_DataManager.DataService
      Try
          ' The returned result is not merged back, so server-assigned values are not reflected in
          ' the list.
          DataServiceClient.UpdatePurchaseTool(DtoList.ToArray, m_DataManager.UserAuth)
      Finally
          DataServiceClient.Close()
      End Try
      For Each dBo As V_ItemLocator In Me
         ' Reached only if the call succeeded; on an exception the items keep their pending
         ' changes and can be sent again.
         If dBo.HasChanges Or dBo.IsInserted Then dBo.AcceptChanges()
      Next
      Return
   End Sub

   Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_ItemLocator())

      ' For a returned inserted item, its GUID finds the same local object, so that object is
      ' refreshed in place.
      For Each dtoV_ItemLocator As PosCommon.dtoV_ItemLocator In dtoList
         With dtoV_ItemLocator
            If .IsDeleted Then
               Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
            Else
               Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dtoV_ItemLocator)
            End If
         End With
      Next
      Return

   End Sub

   Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ItemLocator

      Dim result As V_ItemLocator = Nothing
      Dim q = From s In Me Where s.DtoGUID = g Select s
      ' If several items share the GUID, the first match is used; with no match, a new item is
      ' appended without defaults.
      If q IsNot Nothing AndAlso q.Count > 0 Then
         result = q(0)
      Else
         result = NewV_ItemLocator(False)
      End If
      Return result
   End Function

   Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

      ' Walking backwards keeps indexes valid across RemoveAt; only the first match found is
      ' removed.
      For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
         If Me.DeletedItems(i).DtoGUID = g Then
            Me.DeletedItems.RemoveAt(i)
            Return
         End If
      Next
   End Sub
End Class
