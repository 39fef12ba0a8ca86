''' <summary>
''' Keeps a bindable list of RefDiscountLevel items in step with the back-end by swapping dto
''' arrays. All three service paths use the DataManager's EmitterDataService when one exists, and
''' otherwise a PosBeServiceClient closed in Finally. Every load clears the list first and rebuilds
''' members from the returned dtos. Update sends changed, new and deleted items, and MergeDtos
''' matches the reply to members by DtoGUID.
''' </summary>
Public Class RefDiscountLevelCollection
    Inherits GalriVik.BindingListView(Of RefDiscountLevel)

    Private m_QueryHelper As New PosCommon.RefDiscountLevelQueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Supplies the services and UserAuth for all loads and saves; after the parameterless
    ''' constructor it is Nothing, and those calls fail.
    ''' </summary>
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

    ''' <summary>
    ''' Rows that data binding adds are built by the factory, so they get a fresh DtoGUID and
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefDiscountLevel()
    End Function

    Public Function NewRefDiscountLevel() As RefDiscountLevel
        Return NewRefDiscountLevel(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False there is no new GUID and no defaults; the load and merge paths pass
    ''' False and then call LoadDataFromDto on the result.
    ''' </summary>
    Public Function NewRefDiscountLevel(ByVal LoadDefaults As Boolean) As RefDiscountLevel
        Dim r As New RefDiscountLevel
        r.ParentList = Me
        If LoadDefaults Then
            r.DtoGUID = System.Guid.NewGuid
            r.LoadDefaults()
        End If
        Me.Add(r)

        Return r

    End Function


    Public ReadOnly Property Query() As PosCommon.RefDiscountLevelQueryHelper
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
        Me.ClearItems()

        Dim dtos() As PosCommon.dtoRefDiscountLevel
        Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If ds IsNot Nothing Then
            dtos = ds.GetRefDiscountLevels(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
            ' The client is closed in Finally even when the fetch throws.
            Try
                dtos = cli.GetRefDiscountLevels(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                cli.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewRefDiscountLevel(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' The id arrives as a Decimal and reaches the EmitterDataService unchanged.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoRefDiscountLevel
        If ds IsNot Nothing Then
            dtos = ds.GetRefDiscountLevelWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                ' The client takes an Integer, and CInt rounds half to even: 6.5 becomes 6, 7.5
                ' becomes 8. An id outside the Integer range throws OverflowException.
                dtos = cli.GetRefDiscountLevelWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                cli.Close()
            End Try
        End If

        ' The list was cleared at the start, so each dto becomes a new member in the returned
        ' order.
        For Each dto In dtos
            Me.NewRefDiscountLevel(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoRefDiscountLevel)

        ' Sends members that have changes or are new, then every entry in DeletedItems; with
        ' nothing pending it still sends an empty array.
        dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim returndtos() As PosCommon.dtoRefDiscountLevel
        If ds IsNot Nothing Then
            returndtos = ds.UpdateRefDiscountLevels(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                returndtos = cli.UpdateRefDiscountLevels(dtos.ToArray, m_DataManager.UserAuth)
            Finally
                cli.Close()
            End Try
        End If

        Me.MergeDtos(returndtos)

    End Sub

    ''' <summary>
    ''' A deleted dto removes its pending delete; any other dto refreshes the member with the same
    ''' DtoGUID, or a new appended member when no GUID matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefDiscountLevel)
        For Each dto As PosCommon.dtoRefDiscountLevel In dtoList
            With dto
                If .IsDeleted = True Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefDiscountLevel
        Dim retItem As RefDiscountLevel = Nothing

        ' Deferred query: Count and items(0) each enumerate the list, and the first match wins
        ' when GUIDs repeat.
        Dim items = (From s In Me Where s.DtoGUID = g Select s)
        If items IsNot Nothing AndAlso items.Count > 0 Then
            retItem = items(0)
        Else
            retItem = Me.NewRefDiscountLevel(False)
        End If

        Return retItem
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one entry, the last match in DeletedItems.
        For k = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(k).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(k)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares the DataManager, starts with a fresh query helper and an empty OrderbyField,
    ''' and leaves out pending deletes; clones are added with Add, so ParentList is not set here.
    ''' </summary>
    Public Function GetClone() As RefDiscountLevelCollection
        Dim retColl As New RefDiscountLevelCollection(m_DataManager)
        For Each b As RefDiscountLevel In Me
            retColl.Add(b.GetClone)
        Next
        Return retColl
    End Function
End Class
