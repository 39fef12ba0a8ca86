' Keeps a bindable list of import records and keeps it in step with a back end chosen on each
' call. Each load or update first asks DataManager for an EmitterDataService and uses it when
' present, converting its results with ToArray. Otherwise it opens DataService and closes it in a
' Finally. Loads clear the list and rebuild it from the returned DTOs, while Update sends changed,
' inserted and deleted records in one batch and merges the reply by DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class ImportCollection
    Inherits BindingListView(Of Import)
    Private m_QueryHelper As New PosCommon.ImportQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager As DataManager
        Get
            Return (m_DataManager)
        End Get
    End Property
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, and every load and update reads it.
    ''' </summary>
    Public Sub New()
    End Sub
    Protected Overrides Function AddNewCore() As Object
        Return NewImport()
    End Function

    Public Function NewImport() As Import
        Return NewImport(True)
    End Function

    ''' <summary>
    ''' Only items created with LoadDefaults True get a fresh DtoGUID and defaults. This lets a
    ''' returned DTO that carries the same GUID be merged into this item rather than added again.
    ''' </summary>
    Public Function NewImport(ByVal LoadDefaults As Boolean) As Import
        Dim cDo As New Import
        cDo.ParentList = Me

        If LoadDefaults Then
            cDo.DtoGUID = Guid.NewGuid
            cDo.LoadDefaults()
        End If
        Me.Add(cDo)
        Return cDo
    End Function

    ReadOnly Property Query As PosCommon.ImportQueryHelper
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
        Me.ClearItems()
        Dim rc As PosCommon.dtoImport()

        Dim eds = m_DataManager.EmitterDataService
        ' Only the DataService branch is closed here. The emitter's result is turned into an array
        ' so that both branches fill rc the same way.
        If eds IsNot Nothing Then
            rc = eds.GetImports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim mds = m_DataManager.DataService
            Try
                rc = mds.GetImports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                mds.Close()
            End Try
        End If

        For Each dto In rc
            NewImport(False).LoadDataFromDto(dto)
        Next

    End Sub


    ''' <summary>
    ''' Uses the same choice of source as LoadDataUsingQuery but fetches by Id. The returned DTOs
    ''' replace the whole list.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim rc As PosCommon.dtoImport()

        Dim eds = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            rc = eds.GetImportWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim mds = m_DataManager.DataService
            Try
                rc = mds.GetImportWithDetails(Id, m_DataManager.UserAuth)
            Finally
                mds.Close()
            End Try
        End If

        For Each dto In rc
            NewImport(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim changes As New List(Of PosCommon.dtoImport)
        changes.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()))
        'send deletes to the server
        changes.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim rList As PosCommon.dtoImport()

        Dim eds = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            rList = eds.UpdateImports(changes.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim mds = m_DataManager.DataService
            Try
                rList = mds.UpdateImports(changes.ToArray(), m_DataManager.UserAuth)
            Finally
                mds.Close()
            End Try

        End If

        ' MergeDtos runs after the Finally, so with DataService the connection is already closed
        ' when results are applied. If the call throws, no merge happens.
        MergeDtos(rList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoImport())
        For Each dto In dtoList
            Dim dBo = dto 'no idea why I have to do this !!
            If dBo.IsDeleted Then
                'the object has been deleted successfully
                RemoveDeletedItemFromCollectionByGUID(dBo.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dBo.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches on DtoGUID in list order. An unknown GUID appends a new member without defaults or a
    ''' new GUID.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As Import
        Dim rc As Import = Nothing
        Dim found = From s In Me Where s.DtoGUID = g Select s
        If (found IsNot Nothing) AndAlso (found.Count > 0) Then
            rc = found(0)
        Else
            'must be an insert
            rc = NewImport(False)
        End If
        Return rc
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'see
        ' http://stackoverflow.com/questions/108366/c-bindinglistt-how-to-fire-listchanged-event-when-item-added-changed-or-deleted
        'for information on firing listchange events
        'as a sanity measure loop around the array backwards
        'and removing the first one encountered with the matching GUID
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                'see http://stackoverflow.com/questions/1400237/what-is-cooked-data-in-a-queue-collection
                'for more about this little problem
                Me.DeletedItems.RemoveAt(i)
                ' Only one entry is removed per call, so if the same GUID sits in DeletedItems
                ' twice, the earlier one stays. An unmatched GUID leaves the list unchanged.
                Exit For
            End If
        Next
    End Sub

End Class
