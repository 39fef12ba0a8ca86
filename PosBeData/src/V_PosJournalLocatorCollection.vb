' Keeps a bindable list of V_PosJournalLocator members in step with a remote service that
' exchanges them as dtoV_PosJournalLocator objects. LoadDataUsingQuery clears the list, fetches
' DTOs for the helper's DataQuery, and adds one member per DTO. For both loading and Update,
' EmitterDataService is used when the DataManager supplies one, and otherwise a DataService client
' is opened and closed around the call. Update sends pending inserts, edits and deletions, and
' MergeDtos folds the reply back in by DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class V_PosJournalLocatorCollection
    Inherits GalriVik.BindingListView(Of V_PosJournalLocator)

    ''' <summary>
    ''' Created once per collection; LoadDataUsingQuery reads its DataQuery.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_PosJournalLocatorQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Nothing after the parameterless constructor, in which case loading and Update cannot run.
    ''' </summary>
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
    ''' New rows from a bound grid come through here and get a GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PosJournalLocator()
    End Function

    Public Function NewV_PosJournalLocator() As V_PosJournalLocator
        Return Me.NewV_PosJournalLocator(True)
    End Function

    ''' <summary>
    ''' Members created for loaded DTOs pass False, so no throwaway GUID or defaults are produced
    ''' before the DTO data goes in.
    ''' </summary>
    Public Function NewV_PosJournalLocator(LoadDefaults As Boolean) As V_PosJournalLocator
        Dim newDBO As New V_PosJournalLocator
        newDBO.ParentList = Me
        If LoadDefaults Then
            newDBO.DtoGUID = Guid.NewGuid
            newDBO.LoadDefaults()
        End If
        Me.Add(newDBO)
        Return DirectCast(newDBO, V_PosJournalLocator)
    End Function


    Public ReadOnly Property Query() As PosCommon.V_PosJournalLocatorQueryHelper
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
        ' Each load replaces everything already in the list.
        Me.ClearItems()

        Dim q = m_DataManager.EmitterDataService
        Dim ja() As PosCommon.dtoV_PosJournalLocator
        ' The emitter path needs ToArray to match the array type; the fallback client is closed in
        ' Finally whether or not the call succeeds.
        If q IsNot Nothing Then
            ja = q.GetV_PosJournalLocators(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                ja = ws.GetV_PosJournalLocators(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        ' One new member per returned DTO, in the order received.
        For Each dto In ja
            Dim dbo = Me.NewV_PosJournalLocator(False)
            dbo.LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()
        Dim lst As New List(Of PosCommon.dtoV_PosJournalLocator)
        ' The filter is applied when AddRange enumerates the query, so the flags are read at this
        ' point.
        lst.AddRange((From s As V_PosJournalLocator In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ' Removed members are sent too, so the service can carry out the deletions.
        lst.AddRange((From dBo As V_PosJournalLocator In DeletedItems Select dBo.GetDto))

        Dim q = m_DataManager.EmitterDataService
        Dim ja() As PosCommon.dtoV_PosJournalLocator
        If q IsNot Nothing Then
            ja = q.UpdateV_PosJournalLocators(lst.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                ja = ws.UpdateV_PosJournalLocators(lst.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        ' The reply is merged so that bound members keep their identity.
        Me.MergeDtos(ja)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_PosJournalLocator)
        ' A DTO marked deleted clears the matching DeletedItems entry; any other updates the
        ' member with its DtoGUID, appending one if none exists, for example a row the service
        ' added.
        For Each dto As dtoV_PosJournalLocator In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PosJournalLocator
        ' Duplicate GUIDs resolve to the first member; Count and q(0) each scan the list.
        Dim q = From s In Me Where s.DtoGUID = g Select s
        Dim dBo As V_PosJournalLocator = Nothing
        If q IsNot Nothing AndAlso q.Count > 0 Then
            dBo = q(0)
        Else
            dBo = Me.NewV_PosJournalLocator(False)
        End If
        Return dBo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first match; a missing GUID leaves DeletedItems
        ' unchanged.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only live members are cloned; pending deletions, the query helper and OrderbyField are not
    ''' carried over.
    ''' </summary>
    Public Function GetClone() As V_PosJournalLocatorCollection
        Dim rVal As New V_PosJournalLocatorCollection(m_DataManager)
        For Each item As V_PosJournalLocator In Me
            rVal.Add(item.GetClone)
        Next

        Return rVal
    End Function

End Class
