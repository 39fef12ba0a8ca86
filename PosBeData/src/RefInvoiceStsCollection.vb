' Holds RefInvoiceSts items as a bindable list backed by a remote service. A load clears the list,
' fetches DTOs from the DataManager's EmitterDataService when available or else from a
' PosBeServiceClient closed after use, and builds one item per DTO. Update sends the inserted,
' changed and deleted items and merges the reply by DtoGUID, so saved rows are refreshed in place
' and confirmed deletions leave DeletedItems.
Imports GalriVik
Imports PosCommon

Public Class RefInvoiceStsCollection
    Inherits BindingListView(Of RefInvoiceSts)

    ''' <summary>
    ''' The filter for LoadDataUsingQuery comes from this helper's DataQuery; it is read through
    ''' Query and never replaced.
    ''' </summary>
    Private m_QueryHelper As RefInvoiceStsQueryHelper = New RefInvoiceStsQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm

    End Sub

    ''' <summary>
    ''' DataManager stays Nothing here, so loading and updating need the other constructor.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Binding-created rows come from NewRefInvoiceSts, getting a fresh DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefInvoiceSts()
    End Function

    Public Function NewRefInvoiceSts() As RefInvoiceSts
        Return NewRefInvoiceSts(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets no GUID or defaults, since LoadDataFromDto supplies
    ''' them next; ParentList is assigned before the item joins the list.
    ''' </summary>
    Public Function NewRefInvoiceSts(LoadDefaults As Boolean) As RefInvoiceSts
        Dim newItem As RefInvoiceSts = New RefInvoiceSts
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid()
            newItem.LoadDefaults()
        End If

        Me.Add(newItem)
        Return newItem
    End Function

    Public ReadOnly Property Query As RefInvoiceStsQueryHelper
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
        ' Cleared up front; an exception from the service leaves the list empty.
        Me.ClearItems()


        Client = Me.DataManager.EmitterDataService
        Dim dtoList As dtoRefInvoiceSts()

        ' The emitter path is taken when present; otherwise the service client is closed in
        ' Finally whether or not the call succeeds.
        If Client IsNot Nothing Then
            dtoList = Client.GetRefInvoiceStss(Me.Query.DataQuery, DataManager.UserAuth).ToArray()
        Else

            Dim DataService As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = DataService.GetRefInvoiceStss(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try
        End If
        For Each myDto As Object In dtoList

            Dim newItem As RefInvoiceSts = NewRefInvoiceSts(False)
            newItem.LoadDataFromDto(myDto)
        Next
    End Sub

    ''' <summary>
    ''' Reads through DataService only, skipping EmitterDataService.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()

        Dim ds = Me.DataManager.DataService
        Dim dtoList As PosCommon.dtoRefInvoiceSts() = Nothing
        Try
            dtoList = ds.GetRefInvoiceStsWithDetails(Id, DataManager.UserAuth)
        Finally
            ds.Close()
        End Try

        For Each myDto As Object In dtoList
            Dim m As RefInvoiceSts = Me.NewRefInvoiceSts(False)
            m.LoadDataFromDto(myDto)

        Next

    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoRefInvoiceSts)
        ' Live items with changes or inserts are sent with all of DeletedItems; e.g. one new and
        ' two deleted items send three DTOs.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim Client As EmitterDataService
        Client = Me.DataManager.EmitterDataService

        Dim retDtoList As dtoRefInvoiceSts()
        If Client IsNot Nothing Then
            retDtoList = Client.UpdateRefInvoiceStss(dtoList.ToArray(), DataManager.UserAuth).ToArray
        Else

            Dim DataService As PosBeServiceClient = Me.DataManager.DataService
            Try
                retDtoList = DataService.UpdateRefInvoiceStss(dtoList.ToArray(), DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try

        End If
        Me.MergeDtos(retDtoList)

    End Sub

    ''' <summary>
    ''' For each returned DTO, IsDeleted removes the matching DeletedItems entry; otherwise the item
    ''' with that DtoGUID, or a new one, is reloaded from it.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoRefInvoiceSts())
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
    ''' Only the first item with this GUID is used; with no match a blank item is appended and
    ''' returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefInvoiceSts

        Dim retItem As RefInvoiceSts = Nothing

        Dim existItems = From s In Me Where s.DtoGUID = g Select s

        If existItems IsNot Nothing AndAlso existItems.Count > 0 Then
            retItem = existItems(0)
        Else
            retItem = Me.NewRefInvoiceSts(False)
        End If

        Return retItem

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Iterates from the end and exits after the first hit, removing at most one entry.
        For index As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' The copy shares m_DataManager and clones each item, but has a new query helper and an empty
    ''' order field.
    ''' </summary>
    Public Function GetClone() As RefInvoiceStsCollection
        Dim myClone = New RefInvoiceStsCollection(m_DataManager)
        For Each p As RefInvoiceSts In Me
            myClone.Add(p.GetClone)
        Next
        Return myClone
    End Function

End Class
