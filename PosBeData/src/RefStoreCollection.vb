' Keeps store reference records in a bindable list and syncs them with a back-end: the data
' manager's EmitterDataService when present, otherwise a PosBeServiceClient opened per call. Both
' the query load and the detail load try the emitter first, clear the list, and rebuild it from
' returned DTOs through NewRefStore(False). Update sends pending changes and merges the answer
' back by DtoGUID.
Imports Newtonsoft.Json
Imports GalriVik
Public Class RefStoreCollection
    Inherits BindingListView(Of RefStore)
    Private m_QueryHelper As New PosCommon.RefStoreQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Assigned only by the DataManager constructor; with the parameterless one it stays Nothing,
    ''' and loading or saving then fails on the first use of the data manager.
    ''' </summary>
    Private m_DataManager As DataManager

    ' Constructor
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewRefStore()
    End Function

    Public Function NewRefStore() As RefStore

        Return NewRefStore(True)
    End Function

    Public Function NewRefStore(ByVal LoadDefaults As Boolean) As RefStore

        Dim p As New RefStore
        p.ParentList = Me

        If LoadDefaults Then
            p.DtoGUID = Guid.NewGuid
            p.LoadDefaults()
        End If

        Me.Add(p)

        Return p
    End Function

    Public ReadOnly Property Query() As PosCommon.RefStoreQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    ''' <summary>
    ''' Type in the name of a field that the results will be orderd by. OPTIONAL
    ''' </summary>
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim EDS = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoRefStore
        If EDS IsNot Nothing Then
            ' The emitter's result is turned into an array with ToArray, while the client call
            ' already returns one.
            dtoList = EDS.GetRefStores(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.GetRefStores(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Finally closes the per-call client even when the request throws; the exception
                ' still propagates, so the loop below is skipped.
                svc.Close()
            End Try
        End If
        For Each i In dtoList
            Me.NewRefStore(False).LoadDataFromDto(i)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim EDS = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoRefStore
        ' Id goes to the emitter as a Decimal but to the client through CInt, which rounds half to
        ' even (2.5 becomes 2) and throws OverflowException beyond the Integer range.
        If EDS IsNot Nothing Then
            dtoList = EDS.GetRefStoreWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.GetRefStoreWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        For Each i In dtoList
            Me.NewRefStore(False).LoadDataFromDto(i)
        Next

    End Sub
    Public Overrides Sub Update()
        Dim upd As New List(Of PosCommon.dtoRefStore)
        upd.AddRange(From s In Me Where s.HasChanges Or s.IsInserted _
                     Select s.GetDto)

        upd.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim EDS = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoRefStore
        If EDS IsNot Nothing Then
            dtoList = EDS.UpdateRefStores(upd.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svc.UpdateRefStores(upd.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' Merge the collection to match the dtoList. Used when data is returned from a Save operation.
    ''' </summary>
    ''' <param name="dtoList"></param>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefStore)
        For Each d In dtoList
            ' try to find the matching record in the collection
            With d
                If .IsDeleted Then
                    ' it this item has been marked for deletion then we should remove by the guid.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(d)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefStore

        Dim result As RefStore = Nothing
        Dim rList = From s In Me Where s.DtoGUID = g Select s
        If rList IsNot Nothing AndAlso rList.Count > 0 Then
            result = rList(0)
        Else
            result = Me.NewRefStore(False)
        End If
        Return result
    End Function
    ''' <summary>
    ''' Remove a deleted item from the deleted item collection by the DtoGuid
    ''' </summary>
    ''' <param name="g">The DtoGUID of the item to be removed</param>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        ' Walks DeletedItems from the end and stops at the first match, so at most one entry is
        ' removed per GUID, and a GUID that is not found changes nothing.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next

    End Sub
    Public Function GetClone() As RefStoreCollection
        ' The copy shares the DataManager but gets a fresh query helper and an empty order field;
        ' only current members are copied, each via its own GetClone, and nothing is copied into
        ' DeletedItems.
        Dim result As New RefStoreCollection(m_DataManager)
        For Each i In Me
            result.Add(i.GetClone)
        Next
        Return result
    End Function
End Class
