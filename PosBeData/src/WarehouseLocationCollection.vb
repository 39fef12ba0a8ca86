' Keeps a bindable list of WarehouseLocation objects in step with a remote data service. Loading
' clears the list and refills it with one item per returned DTO. Update sends a single batch of
' changed, inserted and deleted items, and MergeDtos writes the result back, matching on DtoGUID.
' Each call goes to EmitterDataService when DataManager exposes one, and otherwise to a
' DataService client that is closed in a Finally block. The order-by field starts as "Order_NR".
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

Public Class WarehouseLocationCollection
    Inherits BindingListView(Of WarehouseLocation)
    Dim m_QueryHelper As New WarehouseLocationQueryHelper
    Dim m_OrderByField As String = "Order_NR"


    ''' <summary>
    ''' Assigned only by the DataManager constructor; with the parameterless constructor it stays
    ''' Nothing, so loading and updating need the other constructor.
    ''' </summary>
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Standard constructor will load the datamanager automatically
    ''' </summary>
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

    ''' <summary>
    ''' Sends list-driven additions through NewWarehouseLocation, so they get a new GUID and
    ''' defaults.
    ''' </summary>
    Protected Overloads Overrides Function AddNewCore() As Object
        Return NewWarehouseLocation()
    End Function

    Public Function NewWarehouseLocation() As WarehouseLocation
        Return NewWarehouseLocation(True)

    End Function

    ''' <summary>
    ''' Passing False skips the GUID and defaults, producing an empty item for LoadDataFromDto.
    ''' Either way the item is appended before it is returned.
    ''' </summary>
    Public Function NewWarehouseLocation(ByVal LoadDefaults As Boolean) As WarehouseLocation
        Dim obj As New WarehouseLocation
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid
            obj.LoadDefaults()


        End If

        Me.Add(obj)
        Return obj
    End Function


    Public ReadOnly Property Query() As WarehouseLocationQueryHelper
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
    ''' ClearItems runs first, so reloading replaces the list. The service receives Query.DataQuery
    ''' and the user's authentication.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        ClearItems()
        Dim dtoList() As dtoWarehouseLocation
        Dim service As EmitterDataService = m_DataManager.EmitterDataService
        If service IsNot Nothing Then
            ' ToArray converts the emitter's returned sequence to the array type the client path
            ' yields.
            dtoList = service.GetWarehouseLocations(Query.DataQuery, m_DataManager.UserAuth).ToArray()

        Else
            Dim client = m_DataManager.DataService()
            Try
                dtoList = client.GetWarehouseLocations(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' The client is closed whether or not the call succeeds. On failure the exception
                ' leaves the method before the fill loop.
                client.Close()
            End Try
        End If
        For Each dto As dtoWarehouseLocation In dtoList
            NewWarehouseLocation(False).LoadDataFromDto(dto)
        Next
    End Sub

    Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ClearItems()
        Dim dtoList() As dtoWarehouseLocation
        Dim service As EmitterDataService = m_DataManager.EmitterDataService
        If service IsNot Nothing Then
            dtoList = service.GetWarehouseLocationWithDetails(Id, m_DataManager.UserAuth).ToArray()

        Else
            Dim client = m_DataManager.DataService()
            Try
                dtoList = client.GetWarehouseLocationWithDetails(Id, m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        For Each dto As dtoWarehouseLocation In dtoList
            NewWarehouseLocation(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' The batch holds changed or inserted items plus all DeletedItems entries; unchanged items
    ''' stay local.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoWarehouseLocation)
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())

        Dim service As EmitterDataService = m_DataManager.EmitterDataService
        Dim resultList() As dtoWarehouseLocation
        If service IsNot Nothing Then
            resultList = service.UpdateWarehouseLocations(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()

        Else
            Dim client = m_DataManager.DataService()
            Try
                resultList = client.UpdateWarehouseLocations(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        ' The returned DTOs are merged so that values set by the service reach the local items.
        MergeDtos(resultList)
    End Sub

    ''' <summary>
    ''' Deleted results clear their GUID from DeletedItems. Any other result reloads the item with
    ''' the same GUID, or a newly appended one when no item carries it.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As dtoWarehouseLocation)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)

                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As WarehouseLocation
        Dim rtn As WarehouseLocation = Nothing
        ' When several items share the GUID, the first is used. When none does, an empty item is
        ' appended.
        Dim qry As IEnumerable(Of WarehouseLocation) = From s In Me Where s.DtoGUID = g Select s
        If qry IsNot Nothing AndAlso qry.Count > 0 Then
            rtn = qry(0)
        Else
            rtn = NewWarehouseLocation(False)
        End If
        Return rtn
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and exits after the first match, so only the last entry with the GUID is
        ' dropped.
        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a copy on the same DataManager by adding item clones directly, so no new GUIDs or
    ''' defaults are assigned.
    ''' </summary>
    Public Function GetClone() As WarehouseLocationCollection
        Dim lReturn As New WarehouseLocationCollection(m_DataManager)
        For Each x As WarehouseLocation In Me
            lReturn.Add(x.GetClone())

        Next
        Return lReturn
    End Function

End Class
