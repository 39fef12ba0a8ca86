''' <summary>
''' Holds Notification rows, loads them through the DataManager's DataService and saves changes back
''' in one batch. Both load methods clear the list and rebuild it from the returned DTOs, using
''' members created without defaults. Update sends the changed, inserted and deleted rows, then
''' MergeDtos applies the service's reply by DtoGUID: deleted DTOs leave DeletedItems, while the
''' others refresh or append members. Each call closes the service in a Finally block.
''' </summary>
Public Class NotificationCollection
    Inherits GalriVik.BindingListView(Of Notification)

    Private m_QueryHelper As New PosCommon.NotificationQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataManager() As DataManager
        Get
            ' The DataManager is only ever set by the constructor; a list made with the
            ' parameterless constructor has none, and the load and update methods read
            ' m_DataManager directly.
            Return m_DataManager
        End Get

    End Property

#End Region
#Region "Methods"

    Protected Overloads Overrides Function AddNewCore() As Object
        ' Items created through the base list's AddNew path get a fresh GUID and defaults, and
        ' they are already added.
        Return NewNotification()

    End Function

    Public Function NewNotification() As Notification
        Return NewNotification(True)

    End Function

    Public Function NewNotification(LoadDefaults As Boolean) As Notification
        ' The False form is used when loading and merging, where a DTO supplies the values; the
        ' item is added to the list before it is returned.
        Dim newObj As Notification = New Notification()
        newObj.ParentList = Me
        If LoadDefaults Then
            newObj.DtoGUID = Guid.NewGuid
            newObj.LoadDefaults()
        End If
        Me.Add(newObj)
        Return newObj
    End Function
    Public ReadOnly Property Query As PosCommon.NotificationQueryHelper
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
        ' Clearing first means a failed fetch leaves the list empty.
        Me.ClearItems()
        Dim jTs As PosCommon.dtoNotification()
        With m_DataManager.DataService
            Try
                jTs = .GetNotifications(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Runs whether or not the fetch throws.
                .Close()
            End Try
        End With
        For Each j As PosCommon.dtoNotification In jTs
            Me.NewNotification(False).LoadDataFromDto(j)
        Next
    End Sub


    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim jTs As PosCommon.dtoNotification()
        With m_DataManager.DataService
            Try
                jTs = .GetNotificationWithDetails(Id, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
        End With
        For Each j As PosCommon.dtoNotification In jTs
            NewNotification(False).LoadDataFromDto(j)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim d As New List(Of PosCommon.dtoNotification)
        ' Unchanged members are skipped, while every entry in DeletedItems is sent, so a deletion
        ' stays queued until a reply removes it.
        d.AddRange(From s As Notification In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        d.AddRange(From dBo As Notification In DeletedItems Select dBo.GetDto)
        Dim js() As PosCommon.dtoNotification
        With m_DataManager.DataService
            Try
                js = .UpdateNotifications(d.ToArray, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
        End With
        MergeDtos(js)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoNotification)
        For Each dto As PosCommon.dtoNotification In dtoList
            With dto
                If .IsDeleted Then
                    ' Removes the queued deletion so that a later Update will not send it again.
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' An unknown GUID appends a new member rather than being ignored.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As Notification
        Dim j As Notification = Nothing
        Dim Q = From s As Notification In Me Where s.DtoGUID = g Select s
        ' With duplicate GUIDs, the earliest member in list order wins.
        If Q IsNot Nothing AndAlso Q.Count > 0 Then
            j = Q(0)
        Else
            j = NewNotification(False)
        End If
        Return j
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        Dim i As Integer

        ' Only one entry is removed, the last with that GUID, and the loop stops there.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    Public Function GetClone() As NotificationCollection
        ' Only the DataManager carries over; the query helper and order field of the clone start
        ' empty.
        Dim l As New NotificationCollection(m_DataManager)
        For Each j As Notification In Me
            l.Add(j.GetClone)
        Next
        Return l
    End Function

#End Region

End Class
