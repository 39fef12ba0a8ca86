''' <summary>
''' Keeps a bindable list of TabletPrice items in step with the back end. LoadDataUsingQuery and
''' LoadDataWithDetails empty the list and refill it from DTOs. Those DTOs come from the
''' DataManager's EmitterDataService or, when that is Nothing, from a PosBeServiceClient that is
''' closed afterwards. Update sends the DTOs of changed, inserted and deleted items through the same
''' two routes and passes the reply to MergeDtos, which pairs DTOs with items by DtoGUID. Items
''' built from DTOs are created through NewTabletPrice(False), so each gets its ParentList set to
''' this collection.
''' </summary>
Public Class TabletPriceCollection
    Inherits GalriVik.BindingListView(Of TabletPrice)

    Private m_QueryHelper As New PosCommon.TabletPriceQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Supplies the services and UserAuth for every load and update. The parameterless constructor
    ''' leaves it Nothing, so a DataManager must be given before those methods are called.
    ''' </summary>
    Private m_DataManager As DataManager

#Region " Constructors "

    Public Sub New(ByVal dm As DataManager) ' constructor
        m_DataManager = dm
    End Sub

    Public Sub New() ' constructor
    End Sub

#End Region

#Region " Properties "

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region " Data Methods "

    ''' <summary>
    ''' Runs when a new row is requested through binding. NewTabletPrice has already appended the
    ''' item with a fresh GUID and defaults, so it is returned unchanged.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTabletPrice()
    End Function

    Public Function NewTabletPrice() As TabletPrice
        Return NewTabletPrice(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets neither a new GUID nor defaults; callers then fill it
    ''' from a DTO. In both cases the item is appended to this list before it is returned.
    ''' </summary>
    Public Function NewTabletPrice(ByVal LoadDefaults As Boolean) As TabletPrice
        Dim o As New TabletPrice
        ' we need to add ParentList since child object may need to traverse up the object hierarchy
        o.ParentList = Me
        If LoadDefaults Then
            ' assign new guid
            ' load defaults from dictionaries
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Add(o)
        Return o
    End Function


    Public ReadOnly Property Query() As PosCommon.TabletPriceQueryHelper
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
    ''' Replaces the whole contents with the rows matching Query.DataQuery, so the helper's criteria
    ''' must be set before the call.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        ' clear existing collection
        MyBase.ClearItems()
        Dim dtoList As PosCommon.dtoTabletPrice()
        ' The in-process EmitterDataService is used first. Its result goes through ToArray so that
        ' both branches fill the same array variable.
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetTabletPrices(Query.DataQuery, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            ' Finally closes the client even when the fetch throws. The exception still
            ' propagates, and the list stays empty because it was cleared above.
            Try
                dtoList = dss.GetTabletPrices(Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        ' Each item starts blank and takes all its values, GUID included if the DTO carries one,
        ' from LoadDataFromDto.
        For Each dto In dtoList
            NewTabletPrice(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but keyed by one Id. Every DTO in the reply becomes an
    ''' item, whether the reply holds one or many.
    ''' </summary>
    Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ' clear existing collection
        MyBase.ClearItems()
        Dim dtoList As PosCommon.dtoTabletPrice()
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetTabletPriceWithDetails(Id, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = dss.GetTabletPriceWithDetails(Id, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        For Each dto In dtoList
            NewTabletPrice(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Worked case: A is changed, B is unchanged, C is newly inserted and D sits in DeletedItems.
    ''' The batch sent is [A, C, D], and B is not sent.
    ''' </summary>
    Public Overrides Sub Update()
        ' skip update when there are no changes detected
        Dim dtoList As New List(Of PosCommon.dtoTabletPrice)
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        ' Deleted items follow the live ones in the batch. Their echoed DTOs are what later let
        ' MergeDtos clear them out of DeletedItems.
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim dtoArr As PosCommon.dtoTabletPrice()

        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoArr = eds.UpdateTabletPrices(dtoList.ToArray, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoArr = dss.UpdateTabletPrices(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        ' The reply array, not the list that was sent, drives the merge.
        MergeDtos(dtoArr)
    End Sub

    ''' <summary>
    ''' Continuing the Update example, a reply of [A', C', D flagged IsDeleted] reloads A and C in
    ''' place and drops D from DeletedItems. A reply GUID that matches no item is appended as a new
    ''' item.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoTabletPrice())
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

    ' used for merging dtos
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletPrice
        Dim o As TabletPrice = Nothing
        ' Matching uses DtoGUID only. If several items share a GUID, the first one in list order
        ' is used.
        Dim qry = From s In Me Where s.DtoGUID = g Select s
        If qry IsNot Nothing AndAlso qry.Count > 0 Then
            o = qry(0I)
        Else
            ' On no match a blank item is appended, and MergeDtos then loads the DTO into it.
            o = NewTabletPrice(False)
        End If
        Return o
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        Dim i As Integer = 0I
        ' Scans backwards and removes only the first match met from the end, then stops. An
        ' unknown GUID leaves DeletedItems untouched.
        For i = MyBase.DeletedItems.Count - 1I To 0I Step -1I
            Select Case MyBase.DeletedItems(i).DtoGUID
                Case g
                    MyBase.DeletedItems.RemoveAt(i)
                    Exit For
                Case Else
                    ' not found
            End Select
        Next
    End Sub

#End Region

#Region " Clone Methods "

    ''' <summary>
    ''' The clone shares this DataManager reference. Items are copied with their own GetClone and
    ''' added with Add, not through NewTabletPrice.
    ''' </summary>
    Public Function GetClone() As TabletPriceCollection
        Dim oClone As New TabletPriceCollection(m_DataManager)
        For Each f As TabletPrice In Me
            oClone.Add(f.GetClone())
        Next
        Return oClone
    End Function

#End Region


End Class
