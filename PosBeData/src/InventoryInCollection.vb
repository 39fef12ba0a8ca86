' Keeps a bindable list of InventoryIn objects in step with the back-end data service. Loading
' methods clear the list, fetch dtoInventoryIn records from the in-process EmitterDataService when
' the DataManager has one, or else from a per-call PosBeServiceClient, and turn each record into a
' member. Update sends changed, inserted and deleted members as one batch, and MergeDtos folds the
' returned records back in, matching members by DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class InventoryInCollection
    Inherits BindingListView(Of InventoryIn)
    Private m_QueryHelper As New PosCommon.InventoryInQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

        MyBase.new()

    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewInventoryIn()
    End Function

    Public Function NewInventoryIn() As InventoryIn
        Return NewInventoryIn(True)
    End Function

    ''' <summary>
    ''' ParentList is set before Add, and the item is already in the list when it is returned, so
    ''' callers must not add it again. False skips the new GUID and the defaults, which the load and
    ''' merge paths rely on because LoadDataFromDto fills the item next.
    ''' </summary>
    Public Function NewInventoryIn(ByVal LoadDefaults As Boolean) As InventoryIn
        Dim s As New InventoryIn()
        s.ParentList = Me
        If LoadDefaults = True Then
            s.DtoGUID = System.Guid.NewGuid
            s.LoadDefaults()
        End If
        Add(s)
        Return s

    End Function

    Public ReadOnly Property Query() As PosCommon.InventoryInQueryHelper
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
        ClearItems()
        Dim ds = m_DataManager.EmitterDataService
        Dim dList() As dtoInventoryIn

        ' The in-process service returns a sequence that is copied to an array. The remote client
        ' is created for this call only and is closed in Finally, whether or not the call throws.
        If ds IsNot Nothing Then
            dList = ds.GetInventoryIns(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else

            Dim c As PosBeServiceClient = m_DataManager.DataService
            Try
                dList = c.GetInventoryIns(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If


        For Each dtoInventoryIn As dtoInventoryIn In dList
            NewInventoryIn(False).LoadDataFromDto(dtoInventoryIn)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        ClearItems()
        Dim ds = m_DataManager.EmitterDataService
        Dim dList() As dtoInventoryIn

        If ds IsNot Nothing Then
            dList = ds.GetInventoryInWithDetails(Id, m_DataManager.UserAuth).ToArray()

        Else

            Dim c As PosBeServiceClient = m_DataManager.DataService
            Try
                dList = c.GetInventoryInWithDetails(Id, m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        For Each dtoInventoryIn As dtoInventoryIn In dList
            NewInventoryIn(False).LoadDataFromDto(dtoInventoryIn)
        Next

    End Sub

    ''' <summary>
    ''' A member is pending when HasChanges or IsInserted is set. Members in DeletedItems go in the
    ''' same batch, and the service is called even when the batch is empty.
    ''' </summary>
    Public Overrides Sub Update()
        Dim Updates As New System.Collections.Generic.List(Of dtoInventoryIn)
        Updates.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        Updates.AddRange(From dBo In DeletedItems Select dBo.GetDto())
        Dim ds = m_DataManager.EmitterDataService
        Dim retList() As dtoInventoryIn
        If ds IsNot Nothing Then
            retList = ds.UpdateInventoryIns(Updates.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim ServiceClient As PosBeServiceClient = m_DataManager.DataService
            Try
                retList = ServiceClient.UpdateInventoryIns(Updates.ToArray(), m_DataManager.UserAuth)
            Finally
                ServiceClient.Close()
            End Try
        End If
        MergeDtos(retList)
    End Sub

    ''' <summary>
    ''' Example: a member inserted locally with GUID g comes back as a record with GUID g and
    ''' IsDeleted False, so the existing member is found and reloaded from it. A returned record
    ''' with IsDeleted True only removes the DeletedItems entry that has its GUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoInventoryIn())
        For Each dto As dtoInventoryIn In dtoList
            Dim d = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(dto)

            End If

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As InventoryIn
        Dim item As InventoryIn = Nothing

        Dim q = (From s As InventoryIn In Me Where s.DtoGUID = g Select s)
        If q IsNot Nothing AndAlso q.Count > 0 Then
            item = q(0)

        Else
            item = NewInventoryIn(False)
        End If

        Return item

    End Function

    ''' <summary>
    ''' Scans from the end so that RemoveAt never shifts an index still to be visited. It stops
    ''' after the first hit, so with duplicate GUIDs only the last entry is removed. No match leaves
    ''' the list unchanged.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For ix As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(ix).DtoGUID = g Then
                DeletedItems.RemoveAt(ix)
                Exit For
            End If
        Next

    End Sub

    Public Function GetClone() As InventoryInCollection
        Dim NewCollection As New InventoryInCollection(m_DataManager)
        For Each sx As InventoryIn In Me
            NewCollection.Add(sx.GetClone())
        Next

        Return NewCollection
    End Function

End Class
