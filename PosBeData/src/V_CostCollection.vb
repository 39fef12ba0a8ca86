' Keeps a bindable list of V_Cost items that is loaded from and saved to a data service reached
' through the DataManager. A load clears the list and adds one item per returned DTO. Update sends
' changed, inserted and deleted items in one batch, then merges the returned DTOs back by DtoGUID.
' Each call uses EmitterDataService when one is supplied, and otherwise a DataService proxy that
' is closed afterwards.
Imports GalriVik

Public Class V_CostCollection
    Inherits BindingListView(Of V_Cost)

    ''' <summary>
    ''' Each collection owns one query helper, and its DataQuery is what LoadDataUsingQuery sends,
    ''' so set it up through Query before loading.
    ''' </summary>
    Private m_QueryHelper As PosCommon.V_CostQueryHelper = New PosCommon.V_CostQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This leaves m_DataManager as Nothing, so on such an instance any load or Update throws
    ''' NullReferenceException when it reads the service.
    ''' </summary>
    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' When a bound control adds a row, it gets an item that already has a fresh DtoGUID and
    ''' defaults and is already in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Cost()
    End Function

    Public Function NewV_Cost() As V_Cost
        Return NewV_Cost(True)
    End Function

    ''' <summary>
    ''' ParentList is set before Add, and the item joins the list before any caller fills it. When
    ''' LoadDefaults is False, no GUID or defaults are set here; loading from a DTO takes this path.
    ''' </summary>
    Public Function NewV_Cost(ByVal LoadDefaults As Boolean) As V_Cost
        Dim tmp As V_Cost = New V_Cost()
        tmp.ParentList = Me
        If LoadDefaults Then
            tmp.DtoGUID = Guid.NewGuid
            tmp.LoadDefaults()
        End If
        Me.Add(tmp)
        Return tmp
    End Function

    Public ReadOnly Property Query() As PosCommon.V_CostQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim cust As PosCommon.dtoV_Cost()
        Dim service = m_DataManager.EmitterDataService
        If service IsNot Nothing Then
            cust = service.GetV_Costs(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy = m_DataManager.DataService
            Try
                cust = proxy.GetV_Costs(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        For Each dto In cust
            NewV_Cost(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim cust As PosCommon.dtoV_Cost()
        Dim service = m_DataManager.EmitterDataService
        If service IsNot Nothing Then
            cust = service.GetV_CostWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy = m_DataManager.DataService
            Try
                ' Convert.ToInt32 rounds .5 to the even neighbour (2.5 gives 2, 3.5 gives 4) and
                ' throws OverflowException outside the Int32 range. The emitter path passes the
                ' Decimal unchanged.
                cust = proxy.GetV_CostWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If

        For Each dto In cust
            NewV_Cost(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim items As New List(Of PosCommon.dtoV_Cost)
        ' An item with both flags set is still sent once. A list with nothing changed still makes
        ' the service call, possibly with an empty array.
        items.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        items.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim cust As PosCommon.dtoV_Cost()
        Dim service = m_DataManager.EmitterDataService
        If service IsNot Nothing Then
            cust = service.UpdateV_Costs(items.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim proxy = m_DataManager.DataService
            Try
                cust = proxy.UpdateV_Costs(items.ToArray(), m_DataManager.UserAuth)
            Finally
                proxy.Close()
            End Try
        End If
        MergeDtos(cust)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_Cost())
        For Each dto In dtoList
            Dim tmp = dto
            ' A deleted DTO only removes its pending entry from DeletedItems. Any other DTO
            ' refreshes the member with the same GUID, or is appended as a new member when none
            ' matches.
            If tmp.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(tmp.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(tmp.DtoGUID).LoadDataFromDto(dto)
            End If

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Cost
        Dim item As V_Cost = Nothing
        ' This is a linear scan, and when several members share the GUID the first in list order
        ' wins.
        Dim items = From s In Me Where s.DtoGUID = g Select s
        If items IsNot Nothing AndAlso items.Count > 0 Then
            item = items(0)
        Else
            item = NewV_Cost(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The loop walks backward and returns on the first hit, so only the highest-index entry
        ' with that GUID is removed. If nothing matches, DeletedItems is left unchanged.
        For i = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_CostCollection
        ' The copy shares the DataManager but starts with a new query helper, an empty
        ' OrderbyField and none of the deleted items. Clones go in through Add, not NewV_Cost, so
        ' ParentList is not set here.
        Dim tmp = New V_CostCollection(m_DataManager)
        For Each item As V_Cost In Me
            tmp.Add(item.GetClone)
        Next
        Return tmp
    End Function

End Class
