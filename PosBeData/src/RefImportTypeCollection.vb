' Mirrors a server-side set of RefImportType records as a bindable list. Loading empties the list,
' asks EmitterDataService for DTOs if the DataManager has one or else a PosBeServiceClient that is
' closed afterwards, and turns each DTO into an item. Update batches inserted, changed and deleted
' items, sends them, then folds the returned DTOs back in by DtoGUID, removing confirmed deletions
' and refreshing or adding the rest.
Imports GalriVik
Imports PosCommon

Public Class RefImportTypeCollection
    Inherits BindingListView(Of RefImportType)

    ''' <summary>
    ''' LoadDataUsingQuery sends this helper's DataQuery; it is created once and exposed only
    ''' through Query.
    ''' </summary>
    Private m_QueryHelper As RefImportTypeQueryHelper = New RefImportTypeQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm

    End Sub

    ''' <summary>
    ''' Without a DataManager the load and update methods cannot reach a service.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' New rows made through binding go through NewRefImportType, so each gets a new DtoGUID and
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefImportType()
    End Function

    Public Function NewRefImportType() As RefImportType
        Return NewRefImportType(True)
    End Function

    ''' <summary>
    ''' Passing False skips the GUID and defaults because LoadDataFromDto fills them; True is for
    ''' rows the user creates. The item learns its ParentList before it is added.
    ''' </summary>
    Public Function NewRefImportType(LoadDefaults As Boolean) As RefImportType
        Dim newItem As RefImportType = New RefImportType
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid()
            newItem.LoadDefaults()
        End If

        Me.Add(newItem)
        Return newItem
    End Function

    Public ReadOnly Property Query As RefImportTypeQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Dim Client As EmitterDataService
        ' Emptied first, so a failing service call leaves no stale items behind.
        Me.ClearItems()


        Client = Me.DataManager.EmitterDataService
        Dim dtoList As dtoRefImportType()

        ' The emitter client wins when set; otherwise the PosBeServiceClient is closed in Finally,
        ' even on an exception.
        If Client IsNot Nothing Then
            dtoList = Client.GetRefImportTypes(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else

            Dim DataService As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = DataService.GetRefImportTypes(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try
        End If
        For Each myDto As Object In dtoList

            Dim newItem As RefImportType = NewRefImportType(False)
            newItem.LoadDataFromDto(myDto)
        Next
    End Sub

    ''' <summary>
    ''' Uses DataService only, whatever EmitterDataService holds.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()

        Dim ds = Me.DataManager.DataService
        Dim dtoList As PosCommon.dtoRefImportType() = Nothing
        Try
            dtoList = ds.GetRefImportTypeWithDetails(Id, DataManager.UserAuth)
        Finally
            ds.Close()
        End Try

        For Each myDto As Object In dtoList
            Dim m As RefImportType = Me.NewRefImportType(False)
            m.LoadDataFromDto(myDto)

        Next

    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoRefImportType)
        ' Unchanged live items are left out; for instance ten items with two edits and one
        ' deletion send three DTOs.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim Client As EmitterDataService
        Client = Me.DataManager.EmitterDataService

        Dim retDtoList As dtoRefImportType()
        If Client IsNot Nothing Then
            retDtoList = Client.UpdateRefImportTypes(dtoList.ToArray(), DataManager.UserAuth).ToArray
        Else

            Dim DataService As PosBeServiceClient = Me.DataManager.DataService
            Try
                retDtoList = DataService.UpdateRefImportTypes(dtoList.ToArray(), DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try

        End If
        Me.MergeDtos(retDtoList)

    End Sub

    ''' <summary>
    ''' Each returned DTO is matched by DtoGUID: deletions clear the DeletedItems entry, others
    ''' reload the matching item or a newly appended one.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoRefImportType())
        For Each dBo In dtoList

            If dBo.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(dBo.DtoGUID)
            Else
                Dim myMergeItem = Me.GetMatchingOrNewMemberByGUID(dBo.DtoGUID)
                myMergeItem.LoadDataFromDto(dBo)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the first item with DtoGUID g; if none exists, appends a blank item so the caller
    ''' can load it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefImportType

        Dim retItem As RefImportType = Nothing

        Dim existItems = From s In Me Where s.DtoGUID = g Select s

        If existItems IsNot Nothing AndAlso existItems.Count > 0 Then
            retItem = existItems(0)
        Else
            retItem = Me.NewRefImportType(False)
        End If

        Return retItem

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Counting down keeps indices valid after RemoveAt; only the first matching entry is
        ' removed.
        For index As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Items are copied through GetClone while m_DataManager is shared; the clone starts with its
    ''' own query helper and empty order field.
    ''' </summary>
    Public Function GetClone() As RefImportTypeCollection
        Dim myClone = New RefImportTypeCollection(m_DataManager)
        For Each p As RefImportType In Me
            myClone.Add(p.GetClone)
        Next
        Return myClone
    End Function

End Class
