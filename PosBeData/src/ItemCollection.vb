' Keeps items as a bindable list tied to one DataManager and moves them to and from the back end
' as dto arrays. Loads clear the list and rebuild it from returned dtos, and Update sends pending
' changes, then merges the returned dtos back by DtoGUID. Every data call prefers the in-process
' EmitterDataService and falls back to the PosBeServiceClient, closing it on success and aborting
' it on failure.
Imports GalriVik
Imports PosCommon

Public Class ItemCollection
    Inherits BindingListView(Of Item)

    Private m_QueryHelper As New ItemQueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Only source of the data manager; there is no parent fallback, so the parameterless
    ''' constructor leaves data calls without one.
    ''' </summary>
    Private m_DataManager As PosBeData.DataManager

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

    Protected Overrides Function AddNewCore() As Object
        Return NewItem()
    End Function

    Public Function NewItem() As Item
        Return NewItem(True)
    End Function

    ''' <summary>
    ''' True assigns a fresh DtoGUID and defaults; loaders pass False so LoadDataFromDto supplies
    ''' both.
    ''' </summary>
    Public Function NewItem(ByVal LoadDefaults As Boolean) As Item
        Dim o As New Item
        o.ParentList = Me
        If LoadDefaults = True Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As ItemQueryHelper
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
        ' Reads the field directly, so a collection built without a data manager fails here with a
        ' NullReferenceException.
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As dtoItem()
        If Not ds Is Nothing Then
            dtoList = ds.GetItems(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = client.GetItems(Me.Query.DataQuery, m_DataManager.UserAuth)
                client.Close()
            Catch
                client.Abort()
                Throw
            End Try
        End If
        For Each dto As dtoItem In dtoList
            Me.NewItem(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As dtoItem()
        If Not ds Is Nothing Then
            dtoList = ds.GetItemWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = client.GetItemWithDetails(Id, m_DataManager.UserAuth)
                client.Close()
            Catch
                client.Abort()
                Throw
            End Try
        End If
        For Each dto As dtoItem In dtoList
            Me.NewItem(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()
        'Update in SQL
        Dim dtoList As New List(Of dtoItem)
        ' Changed or inserted items plus deleted ones travel in a single call; an empty array is
        ' still sent when nothing is pending.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim ds As EmitterDataService = m_DataManager.EmitterDataService
        Dim retDtos() As dtoItem
        If Not ds Is Nothing Then
            retDtos = ds.UpdateItems(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = m_DataManager.DataService
            Try
                retDtos = client.UpdateItems(dtoList.ToArray, m_DataManager.UserAuth)
                client.Close()
            Catch
                client.Abort()
                Throw
            End Try
        End If


        MergeDtos(retDtos)

    End Sub
    ''' <summary>
    ''' Deleted dtos leave DeletedItems; others update or add the item whose DtoGUID matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoItem())
        For Each dto As dtoItem In dtoList
            Dim dato As dtoItem = dto
            If dato.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dato.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dato.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
    ''' <summary>
    ''' With no member carrying g, a new item without defaults is appended for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Item
        Dim retItem As Item = Nothing
        Dim mItems = From s In Me Where s.DtoGUID = g Select s
        If Not mItems Is Nothing AndAlso mItems.Count > 0 Then
            retItem = mItems(0)
        Else
            retItem = Me.NewItem(False)
        End If
        Return retItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans backwards and removes only the first match found from the end.
        For b As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(b).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(b)
                Return
            End If
        Next
    End Sub
    Public Function GetClone() As ItemCollection
        ' The copy shares this collection's data manager but starts with a fresh query helper and
        ' order-by field.
        Dim coll As New ItemCollection(m_DataManager)
        For Each item As Item In Me
            coll.Add(item.GetClone)
        Next
        Return coll
    End Function
End Class
