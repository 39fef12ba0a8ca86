' Two parallel collections load lightweight item rows (last count, last sold) from a data service,
' wrap each returned DTO in a member object, and send edits back. A load builds a query from the
' Query helper's DataQuery and sends it to the DataManager's EmitterDataService when one exists,
' otherwise to the PosBeServiceClient from DataService. It then creates a member per DTO and fills
' it from that DTO. Update sends DTOs for changed, inserted and deleted members, then MergeDtos
' folds the returned DTOs back in by DtoGUID. Loads and updates need a DataManager, so the
' parameterless constructor suits only lists that never touch a service.
Imports System.Collections.Generic
Imports GalriVik

Public Class V_ItemLastCountLiteCollection
    Inherits BindingListView(Of V_ItemLastCountLite)

    Private m_QueryHelper As New PosCommon.V_ItemLastCountLiteQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Set only by the constructor taking a DataManager; it stays Nothing after the parameterless
    ''' one.
    ''' </summary>
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
      MyBase.new()
      m_DataManager = dm
    End Sub
    Public Sub New()
      MyBase.new()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
      Get
        DataManager = m_DataManager
      End Get
    End Property

    ''' <summary>
    ''' Rows added through the binding list get a fresh DtoGUID and defaults via the True overload.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
      Return NewV_ItemLastCountLite()
    End Function

    Public Function NewV_ItemLastCountLite() As V_ItemLastCountLite
      Return NewV_ItemLastCountLite(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False no GUID or defaults are assigned, since the caller fills the member
    ''' from a DTO right after. The member is added to this list in both cases.
    ''' </summary>
    Public Function NewV_ItemLastCountLite(ByVal LoadDefaults As Boolean) As V_ItemLastCountLite
      Dim newCls As New V_ItemLastCountLite
      newCls.ParentList = Me
      If LoadDefaults Then
        newCls.DtoGUID = System.Guid.NewGuid()
        newCls.LoadDefaults()
      End If
      Me.Add(newCls)
      Return newCls
    End Function

    Public ReadOnly Property Query() As PosCommon.V_ItemLastCountLiteQueryHelper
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
    ''' Items are cleared before the service call, so a failing call leaves the list empty rather
    ''' than holding the previous rows.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
      Dim dtoColl As PosCommon.dtoV_ItemLastCountLite()
      MyBase.ClearItems()
      Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
      ' The emitter result is converted with ToArray, while the client already returns an array,
      ' so both branches end with the same array type.
      If emitterService IsNot Nothing Then
        dtoColl = emitterService.GetV_ItemLastCountLites(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
      Else
        Dim svc As PosBeServiceClient
        svc = m_DataManager.DataService
        Try
            dtoColl = svc.GetV_ItemLastCountLites(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
      End If
      For Each dto As PosCommon.dtoV_ItemLastCountLite In dtoColl
        Dim cls As V_ItemLastCountLite
        cls = NewV_ItemLastCountLite(False)
        cls.LoadDataFromDto(dto)
      Next
    End Sub

    ''' <summary>
    ''' Id reaches the emitter as a Decimal but the client as CInt(Id), which uses banker's rounding
    ''' (2.5 becomes 2, 3.5 becomes 4) and overflows outside the Int32 range.
    ''' </summary>
    Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
      Dim dtoColl As PosCommon.dtoV_ItemLastCountLite()
      MyBase.ClearItems()
      Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
      If emitterService IsNot Nothing Then
        dtoColl = emitterService.GetV_ItemLastCountLiteWithDetails(Id, m_DataManager.UserAuth).ToArray()
      Else
        Dim svc As PosBeServiceClient
        svc = m_DataManager.DataService
        Try
            dtoColl = svc.GetV_ItemLastCountLiteWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
      End If
      For Each dto As PosCommon.dtoV_ItemLastCountLite In dtoColl
        Dim cls As V_ItemLastCountLite
        cls = NewV_ItemLastCountLite(False)
        cls.LoadDataFromDto(dto)
      Next
    End Sub

    Public Overloads Overrides Sub Update()
      Dim dtoColl As PosCommon.dtoV_ItemLastCountLite()
      Dim dtoList As New System.Collections.Generic.List(Of PosCommon.dtoV_ItemLastCountLite)

      ' Changed or inserted members and every tracked deleted member are all sent in one batch, so
      ' the service sees edits and removals together.
      dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
      dtoList.AddRange((From dBo In MyBase.DeletedItems Select dBo.GetDto))
      Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
      If emitterService IsNot Nothing Then
        dtoColl = emitterService.UpdateV_ItemLastCountLites(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
      Else
        Dim svc As PosBeServiceClient
        svc = m_DataManager.DataService
        Try
            dtoColl = svc.UpdateV_ItemLastCountLites(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
      End If
      ' The service's reply, not the sent list, decides what the collection holds afterwards.
      MergeDtos(dtoColl)
    End Sub
    ''' <summary>
    ''' A DTO flagged deleted only drops its entry from the deleted-items tracking. Any other DTO
    ''' updates the member with the same DtoGUID, or adds a new member when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_ItemLastCountLite())
      For Each dto As PosCommon.dtoV_ItemLastCountLite In dtoList
        With dto
          If .IsDeleted Then
            RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
          Else
            GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
          End If
        End With
      Next
    End Sub

    ''' <summary>
    ''' With duplicate GUIDs the first member in list order wins. With no match a blank member is
    ''' appended, so an unknown GUID from the service grows the list by one.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_ItemLastCountLite
      Dim dbo As V_ItemLastCountLite
      dbo = Nothing
      Dim q As IEnumerable(Of V_ItemLastCountLite) = (From s As V_ItemLastCountLite In Me Where s.DtoGUID = g Select s)
      If q IsNot Nothing AndAlso q.Count > 0 Then
        dbo = q(0)
      Else
        dbo = NewV_ItemLastCountLite(False)
      End If
      Return dbo
    End Function

    ''' <summary>
    ''' The walk runs from the end and stops at the first hit, so only the last tracked item with
    ''' that GUID is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal gID As System.Guid)
      For i = MyBase.DeletedItems.Count - 1 To 0 Step -1
        If MyBase.DeletedItems(i).DtoGUID = gID Then
          MyBase.DeletedItems.RemoveAt(i)
          Exit For
        End If
      Next
    End Sub

    ''' <summary>
    ''' The copy shares this DataManager but gets a fresh query helper and an empty OrderbyField.
    ''' Members are added with Add, so this method does not set their ParentList.
    ''' </summary>
    Public Function GetClone() As V_ItemLastCountLiteCollection
      Dim myCopy As V_ItemLastCountLiteCollection
      myCopy = New V_ItemLastCountLiteCollection(Me.m_DataManager)
      For Each e As V_ItemLastCountLite In Me
        myCopy.Add(e.GetClone)
      Next
      GetClone = myCopy
    End Function
End Class

''' <summary>
''' Mirrors V_ItemLastCountLiteCollection member for member, but for last-sold rows and the matching
''' service calls.
''' </summary>
Public Class V_ItemLastSoldLiteCollection
    Inherits BindingListView(Of V_ItemLastSoldLite)

    Private m_QueryHelper As New PosCommon.V_ItemLastSoldLiteQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
      MyBase.new()
      m_DataManager = dm
    End Sub
    Public Sub New()
      MyBase.new()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
      Get
        DataManager = m_DataManager
      End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
      Return NewV_ItemLastSoldLite()
    End Function

    Public Function NewV_ItemLastSoldLite() As V_ItemLastSoldLite
      Return NewV_ItemLastSoldLite(True)
    End Function

    ''' <summary>
    ''' With False the member gets no GUID or defaults and waits for LoadDataFromDto. It is still
    ''' added to this list.
    ''' </summary>
    Public Function NewV_ItemLastSoldLite(ByVal LoadDefaults As Boolean) As V_ItemLastSoldLite
      Dim newCls As New V_ItemLastSoldLite
      newCls.ParentList = Me
      If LoadDefaults Then
        newCls.DtoGUID = System.Guid.NewGuid()
        newCls.LoadDefaults()
      End If
      Me.Add(newCls)
      Return newCls
    End Function

    Public ReadOnly Property Query() As PosCommon.V_ItemLastSoldLiteQueryHelper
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
    ''' Clearing first means a failed call leaves an empty list.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
      Dim dtoColl As PosCommon.dtoV_ItemLastSoldLite()
      MyBase.ClearItems()
      Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
      If emitterService IsNot Nothing Then
        dtoColl = emitterService.GetV_ItemLastSoldLites(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
      Else
        Dim svc As PosBeServiceClient
        svc = m_DataManager.DataService
        Try
            dtoColl = svc.GetV_ItemLastSoldLites(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
      End If
      For Each dto As PosCommon.dtoV_ItemLastSoldLite In dtoColl
        Dim cls As V_ItemLastSoldLite
        cls = NewV_ItemLastSoldLite(False)
        cls.LoadDataFromDto(dto)
      Next
    End Sub

    Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
      Dim dtoColl As PosCommon.dtoV_ItemLastSoldLite()
      MyBase.ClearItems()
      Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
      If emitterService IsNot Nothing Then
        dtoColl = emitterService.GetV_ItemLastSoldLiteWithDetails(Id, m_DataManager.UserAuth).ToArray()
      Else
        Dim svc As PosBeServiceClient
        svc = m_DataManager.DataService
        Try
            ' CInt rounds half to even and throws for values outside Int32, unlike the Decimal
            ' passed to the emitter.
            dtoColl = svc.GetV_ItemLastSoldLiteWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
      End If
      For Each dto As PosCommon.dtoV_ItemLastSoldLite In dtoColl
        Dim cls As V_ItemLastSoldLite
        cls = NewV_ItemLastSoldLite(False)
        cls.LoadDataFromDto(dto)
      Next
    End Sub

    Public Overloads Overrides Sub Update()
      Dim dtoColl As PosCommon.dtoV_ItemLastSoldLite()
      Dim dtoList As New System.Collections.Generic.List(Of PosCommon.dtoV_ItemLastSoldLite)

      ' Deleted members are included so the service can apply removals in the same call.
      dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
      dtoList.AddRange((From dBo In MyBase.DeletedItems Select dBo.GetDto))
      Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
      If emitterService IsNot Nothing Then
        dtoColl = emitterService.UpdateV_ItemLastSoldLites(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
      Else
        Dim svc As PosBeServiceClient
        svc = m_DataManager.DataService
        Try
            dtoColl = svc.UpdateV_ItemLastSoldLites(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
      End If
      MergeDtos(dtoColl)
    End Sub
    ''' <summary>
    ''' For example, a reply with one deleted DTO and one new GUID removes one tracking entry and
    ''' appends one member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_ItemLastSoldLite())
      For Each dto As PosCommon.dtoV_ItemLastSoldLite In dtoList
        With dto
          If .IsDeleted Then
            RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
          Else
            GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
          End If
        End With
      Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_ItemLastSoldLite
      Dim dbo As V_ItemLastSoldLite
      dbo = Nothing
      Dim q As IEnumerable(Of V_ItemLastSoldLite) = (From s As V_ItemLastSoldLite In Me Where s.DtoGUID = g Select s)
      If q IsNot Nothing AndAlso q.Count > 0 Then
        dbo = q(0)
      Else
        dbo = NewV_ItemLastSoldLite(False)
      End If
      Return dbo
    End Function

    ''' <summary>
    ''' Removes at most one entry, the highest-index match.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal gID As System.Guid)
      For i = MyBase.DeletedItems.Count - 1 To 0 Step -1
        If MyBase.DeletedItems(i).DtoGUID = gID Then
          MyBase.DeletedItems.RemoveAt(i)
          Exit For
        End If
      Next
    End Sub

    ''' <summary>
    ''' Member clones come from each member's GetClone. Query state and OrderbyField are not carried
    ''' over.
    ''' </summary>
    Public Function GetClone() As V_ItemLastSoldLiteCollection
      Dim myCopy As V_ItemLastSoldLiteCollection
      myCopy = New V_ItemLastSoldLiteCollection(Me.m_DataManager)
      For Each e As V_ItemLastSoldLite In Me
        myCopy.Add(e.GetClone)
      Next
      GetClone = myCopy
    End Function
End Class
