' Keeps V_WebItemImage members in a bindable list and exchanges them with a data service as DTOs.
' Loads clear the list and rebuild it from the returned DTOs. Update sends changed, inserted and
' deleted members and merges the reply back by DtoGUID. Each call uses the DataManager's
' EmitterDataService when one is present, and otherwise a PosBeServiceClient that is closed
' afterwards. The DataManager can only come from the first constructor.
Imports PosCommon

Public Class V_WebItemImageCollection
    Inherits GalriVik.BindingListView(Of V_WebItemImage)

    Private m_QueryHelper As New V_WebItemImageQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so the load and update methods throw on a collection built
    ''' this way.
    ''' </summary>
    Sub New()
        ' leave blank
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_WebItemImage()
    End Function

    Public Function NewV_WebItemImage() As V_WebItemImage
        Return NewV_WebItemImage(True)
    End Function

    ''' <summary>
    ''' True gives the member a fresh DtoGUID and its defaults. False skips both, because the caller
    ''' loads the member from a DTO right after. Either way the member is already in the list when
    ''' it is returned.
    ''' </summary>
    Public Function NewV_WebItemImage(ByVal LoadDefaults As Boolean) As V_WebItemImage
        Dim member As New V_WebItemImage()
        member.ParentList = Me
        If LoadDefaults Then
            member.DtoGUID = System.Guid.NewGuid()
            member.LoadDefaults()
        End If

        Me.Add(member)

        Return member
    End Function

    Public ReadOnly Property Query As V_WebItemImageQueryHelper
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

    ''' <summary>
    ''' ClearItems runs first, so an empty result leaves the collection empty instead of keeping the
    ''' old rows.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        ClearItems()
        Dim emitDataService As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_WebItemImage
        If emitDataService IsNot Nothing Then
            dtoList = emitDataService.GetV_WebItemImages(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            ' Closed in Finally so the client is released even when the call throws; the exception
            ' still propagates and the loop is not reached.
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = dService.GetV_WebItemImages(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If
        For Each dto In dtoList
            NewV_WebItemImage(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As System.Decimal)
        ClearItems()
        Dim emitDataService As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_WebItemImage
        If emitDataService IsNot Nothing Then
            dtoList = emitDataService.GetV_WebItemImageWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = dService.GetV_WebItemImageWithDetails(Id, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If
        For Each dto In dtoList
            NewV_WebItemImage(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_WebItemImage)
        ' Unchanged members are skipped. Members in DeletedItems are sent as well, so deletions
        ' travel in the same call.
        dtoList.AddRange((From s As V_WebItemImage In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo As V_WebItemImage In DeletedItems Select dBo.GetDto))
        Dim emitDataService As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtos() As dtoV_WebItemImage
        If emitDataService IsNot Nothing Then
            dtos = emitDataService.UpdateV_WebItemImages(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = dService.UpdateV_WebItemImages(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If
        ' The reply drives the merge. For example, send two edited rows and one deleted row and
        ' get three DTOs back: the two rows reload in place and the deleted one is dropped from
        ' DeletedItems.
        MergeDtos(dtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_WebItemImage)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first member whose DtoGUID is g. With no match it appends a member without
    ''' defaults, so a returned DTO with an unknown GUID becomes a new row.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_WebItemImage
        Dim result As V_WebItemImage = Nothing
        Dim matches As IEnumerable(Of V_WebItemImage) = (From s As V_WebItemImage In Me Where s.DtoGUID = g Select s)
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            result = matches(0)
        Else
            result = NewV_WebItemImage(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks from the end and stops at the first hit, so only one entry with GUID g is removed.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            With DeletedItems(i)
                If .DtoGUID = g Then
                    DeletedItems.RemoveAt(i)
                    Exit For
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' The clone shares the DataManager but gets a fresh Query helper and an empty OrderbyField.
    ''' Members are added directly, so ParentList is not set here.
    ''' </summary>
    Public Function GetClone() As V_WebItemImageCollection
        Dim newCol As New V_WebItemImageCollection(m_DataManager)
        For Each bo In Me
            newCol.Add(bo.GetClone)
        Next
        Return newCol
    End Function

End Class
