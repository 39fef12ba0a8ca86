' Keeps a bindable list of V_PosJournalDetailLocator members in step with DataService, which
' exchanges them as dtoV_PosJournalDetailLocator objects. LoadDataUsingQuery clears the list,
' fetches DTOs for the helper's DataQuery, and builds one member per DTO. Update sends the
' changed, inserted and deleted members, then MergeDtos matches the returned DTOs to members by
' DtoGUID. Every service call opens a DataService client from the DataManager and closes it in
' Finally, so the DataManager constructor must have been used.
Imports GalriVik
Imports PosCommon

Public Class V_PosJournalDetailLocatorCollection
    Inherits GalriVik.BindingListView(Of V_PosJournalDetailLocator)

    ''' <summary>
    ''' Its DataQuery is the filter sent on every LoadDataUsingQuery call.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_PosJournalDetailLocatorQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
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
    ''' Binding-driven adds use the True overload, so new rows get a GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PosJournalDetailLocator()
    End Function

    Public Function NewV_PosJournalDetailLocator() As V_PosJournalDetailLocator
        Return Me.NewV_PosJournalDetailLocator(True)
    End Function

    ''' <summary>
    ''' False skips the GUID and defaults because loading code fills the member from a DTO straight
    ''' after.
    ''' </summary>
    Public Function NewV_PosJournalDetailLocator(LoadDefaults As Boolean) As V_PosJournalDetailLocator
        Dim newDBO As New V_PosJournalDetailLocator
        newDBO.ParentList = Me
        If LoadDefaults Then
            newDBO.DtoGUID = Guid.NewGuid
            newDBO.LoadDefaults()
        End If
        Me.Add(newDBO)
        Return DirectCast(newDBO, V_PosJournalDetailLocator)
    End Function


    Public ReadOnly Property Query() As PosCommon.V_PosJournalDetailLocatorQueryHelper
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
        ' Existing members are dropped, so a reload never duplicates rows.
        Me.ClearItems()

        Dim ws = m_DataManager.DataService
        Dim ja() As PosCommon.dtoV_PosJournalDetailLocator = Nothing
        ' If the call throws, Finally still closes the client and the exception leaves the method,
        ' so the loop below never sees a Nothing array.
        Try
            ja = ws.GetV_PosJournalDetailLocators(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        For Each dto In ja
            Dim dbo = Me.NewV_PosJournalDetailLocator(False)
            dbo.LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()
        Dim lst As New List(Of PosCommon.dtoV_PosJournalDetailLocator)
        ' Members with neither HasChanges nor IsInserted set are left out of the request.
        lst.AddRange((From s As V_PosJournalDetailLocator In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ' Deleted members travel in the same request, after the live ones.
        lst.AddRange((From dBo As V_PosJournalDetailLocator In DeletedItems Select dBo.GetDto))

        Dim ws = m_DataManager.DataService
        Dim ja() As PosCommon.dtoV_PosJournalDetailLocator = Nothing
        Try
            ja = ws.UpdateV_PosJournalDetailLocators(lst.ToArray, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        ' Results are merged back by DtoGUID rather than reloaded, which keeps bound members in
        ' place.
        Me.MergeDtos(ja)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_PosJournalDetailLocator)
        ' Deleted DTOs are dropped from DeletedItems; all others update the matching member, and a
        ' GUID with no match appends a new member.
        For Each dto As dtoV_PosJournalDetailLocator In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PosJournalDetailLocator
        ' The first member with the GUID is used if several share it.
        Dim q = From s In Me Where s.DtoGUID = g Select s
        Dim dBo As V_PosJournalDetailLocator = Nothing
        If q IsNot Nothing AndAlso q.Count > 0 Then
            dBo = q(0)
        Else
            dBo = Me.NewV_PosJournalDetailLocator(False)
        End If
        Return dBo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Backward scan that removes at most one entry and ignores GUIDs it cannot find.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the live members only, not DeletedItems, the query helper or OrderbyField; both
    ''' collections share one DataManager.
    ''' </summary>
    Public Function GetClone() As V_PosJournalDetailLocatorCollection
        Dim rVal As New V_PosJournalDetailLocatorCollection(m_DataManager)
        For Each item As V_PosJournalDetailLocator In Me
            rVal.Add(item.GetClone)
        Next

        Return rVal
    End Function

End Class
