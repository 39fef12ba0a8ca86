''' <summary>
''' Keeps a bindable list of StoreLiveTimer objects in step with the data service reached through
''' the DataManager. LoadDataUsingQuery replaces the contents with rows matching the Query filters.
''' Update sends changed, inserted and deleted items in one batch and folds the reply back in
''' through MergeDtos. Returned dtos are matched to members by DtoGUID. A DataManager must come
''' through the first constructor before loading or updating.
''' </summary>
Public Class StoreLiveTimerCollection
    Inherits GalriVik.BindingListView(Of StoreLiveTimer)

    Private m_QueryHelper As New PosCommon.StoreLiveTimerQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#Region "Constructors..."
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
#End Region

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#Region "Collection overrides ..."
    Protected Overrides Function AddNewCore() As Object
        Return NewStoreLiveTimer()
    End Function

    Public Function NewStoreLiveTimer() As StoreLiveTimer
        Return NewStoreLiveTimer(True)
    End Function
    ''' <summary>
    ''' Creates a member owned by this list and appends it. With LoadDefaults True it gets a fresh
    ''' GUID and default values. Loading and merging pass False because a dto fills the item right
    ''' afterwards.
    ''' </summary>
    Public Function NewStoreLiveTimer(ByVal LoadDefaults As Boolean) As StoreLiveTimer
        Dim newSLT As New StoreLiveTimer
        newSLT.ParentList = Me
        If LoadDefaults Then
            newSLT.DtoGUID = Guid.NewGuid
            newSLT.LoadDefaults()
        End If
        Me.Add(newSLT)
        Return newSLT
    End Function
#End Region

#Region "Query helper methods..."
    Public ReadOnly Property Query() As PosCommon.StoreLiveTimerQueryHelper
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

    ''' <summary>
    ''' ClearItems runs first, so the query result replaces the list rather than extending it. Close
    ''' sits in Finally so the service is closed even when the fetch throws.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        With m_DataManager.DataService

            Dim dtosFromDb As PosCommon.dtoStoreLiveTimer() = Nothing
            Try
                dtosFromDb = .GetStoreLiveTimers(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try

            For Each dto As PosCommon.dtoStoreLiveTimer In dtosFromDb
                NewStoreLiveTimer(False).LoadDataFromDto(dto)
            Next

        End With

    End Sub
#End Region

#Region "Update and merge methods..."
    ''' <summary>
    ''' With one edited item, one untouched item and one entry in DeletedItems, two dtos are sent;
    ''' the untouched item is left out.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoStoreLiveTimer)
        dtoList.AddRange( _
            From s In Me
            Where (s.HasChanges Or s.IsInserted)
            Select s.GetDto)
        dtoList.AddRange( _
            From dBo In Me.DeletedItems
            Select dBo.GetDto)

        With m_DataManager.DataService

            Dim dtosFromService As PosCommon.dtoStoreLiveTimer() = Nothing
            Try
                dtosFromService = .UpdateStoreLiveTimers( _
                    dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try

            MergeDtos(dtosFromService)
        End With
    End Sub

    ''' <summary>
    ''' A dto flagged IsDeleted only drops its entry from DeletedItems. Any other dto refreshes the
    ''' member with the same GUID, so a newly inserted item is updated in place rather than
    ''' duplicated.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoStoreLiveTimer())
        For Each t As PosCommon.dtoStoreLiveTimer In dtoList
            With t
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(t)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first member whose DtoGUID equals g. When none matches, a blank member is
    ''' appended, so an unknown GUID grows the list by one.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) _
        As StoreLiveTimer

        Dim slts = From s In Me Where s.DtoGUID = g Select s
        Dim slt As StoreLiveTimer = Nothing

        If slts IsNot Nothing AndAlso slts.Count > 0 Then
            slt = slts(0)
        Else
            slt = NewStoreLiveTimer(False)
        End If

        Return slt

    End Function

    ''' <summary>
    ''' Walks backwards so RemoveAt cannot shift an index not yet visited, and stops at the first
    ''' hit.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'It is not necessary to remove the deleted items from the collection,
        'but in my experience it is better if you do.

        'Iterate through the BindingList onject
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Clone method..."

    ''' <summary>
    ''' Shares this list's DataManager. Add is used instead of NewStoreLiveTimer, so no defaults or
    ''' GUIDs are generated.
    ''' </summary>
    Public Function GetClone() As StoreLiveTimerCollection
        Dim clone As New StoreLiveTimerCollection(m_DataManager)
        For Each bizObject In Me
            clone.Add(bizObject.GetClone)
        Next
        Return clone
    End Function

#End Region

End Class
