' Keeps a bindable list of invoice location records and keeps it in step with a back end. Loads
' and updates use DataManager's EmitterDataService when it exists, and otherwise a DataService
' that is closed in a Finally. LoadDataUsingQuery replaces the list with the DTOs matched by
' Query.DataQuery. Update sends changed, inserted and deleted records together, and MergeDtos
' folds the returned DTOs back in by DtoGUID. GetClone copies the members into a new list on the
' same DataManager.
Imports GalriVik
Imports PosCommon

Public Class InvoiceLocCollection
    Inherits BindingListView(Of InvoiceLoc)
    Private m_QueryHelper As New PosCommon.InvoiceLocQueryHelper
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

    Public Sub New()
    End Sub
    Protected Overrides Function AddNewCore() As Object
        Return NewInvoiceLoc()
    End Function

    Public Function NewInvoiceLoc() As InvoiceLoc
        Return NewInvoiceLoc(True)
    End Function

    ''' <summary>
    ''' ParentList links each item to this list. A new GUID and defaults are set only when
    ''' LoadDefaults is True, which AddNewCore and the parameterless overload always pass.
    ''' </summary>
    Public Function NewInvoiceLoc(ByVal LoadDefaults As Boolean) As InvoiceLoc
        Dim cDo As New InvoiceLoc
        cDo.ParentList = Me

        If LoadDefaults Then
            cDo.DtoGUID = Guid.NewGuid
            cDo.LoadDefaults()
        End If
        Me.Add(cDo)
        Return cDo
    End Function
    ReadOnly Property Query As PosCommon.InvoiceLocQueryHelper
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
        ' Clearing before the fetch means a failing call leaves the list empty.
        Me.ClearItems()
        Dim rc As PosCommon.dtoInvoiceLoc()

        Dim eds = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            rc = eds.GetInvoiceLocs(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim mds = m_DataManager.DataService
            Try
                rc = mds.GetInvoiceLocs(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                mds.Close()
            End Try
        End If

        For Each dto In rc
            NewInvoiceLoc(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim changes As New List(Of PosCommon.dtoInvoiceLoc)
        ' Or, not OrElse, evaluates both flags, and a row is sent if either is set. Deleted rows
        ' are then appended from DeletedItems.
        changes.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()))
        'send deletes to the server
        changes.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim rList As PosCommon.dtoInvoiceLoc()

        Dim eds = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            rList = eds.UpdateInvoiceLocs(changes.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim mds = m_DataManager.DataService
            Try
                rList = mds.UpdateInvoiceLocs(changes.ToArray(), m_DataManager.UserAuth)
            Finally
                mds.Close()
            End Try

        End If

        MergeDtos(rList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoInvoiceLoc())
        For Each dto In dtoList
            Dim dBo = dto 'no idea why I have to do this !!
            ' Example: a reply of two DTOs, one with IsDeleted True and one without, removes the
            ' first one's GUID from DeletedItems and reloads or appends the second.
            If dBo.IsDeleted Then
                'the object has been deleted successfully
                RemoveDeletedItemFromCollectionByGUID(dBo.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dBo.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As InvoiceLoc
        Dim rc As InvoiceLoc = Nothing
        Dim found = From s In Me Where s.DtoGUID = g Select s
        ' found is a deferred query, so Count and found(0) each run the scan over the list.
        If (found IsNot Nothing) AndAlso (found.Count > 0) Then
            rc = found(0)
        Else
            'must be an insert
            rc = NewInvoiceLoc(False)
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
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Items are cloned one by one with their own GetClone and added directly, so no defaults or
    ''' new GUIDs are applied. The query helper and order-by field start fresh.
    ''' </summary>
    Public Function GetClone() As InvoiceLocCollection
        Dim rc As New InvoiceLocCollection(m_DataManager)
        For Each cdo In Me
            rc.Add(cdo.GetClone())
        Next
        Return rc
    End Function

End Class
