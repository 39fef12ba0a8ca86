' Keeps V_WebItemImageLite members in a bindable list and exchanges them as DTOs with the
' PosBeServiceClient taken from the DataManager. Loading clears the list and rebuilds it from DTOs
' fetched by Query or by Id. Update sends changed, inserted and deleted members and merges the
' returned DTOs back by DtoGUID. Every call opens a client and closes it in Finally, even when the
' call fails.
Imports PosCommon

Public Class V_WebItemImageLiteCollection
    Inherits GalriVik.BindingListView(Of V_WebItemImageLite)

    Private m_QueryHelper As New V_WebItemImageLiteQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New()
        ' leave blank
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Binding-driven AddNew goes through NewV_WebItemImageLite, so new rows get a GUID, defaults
    ''' and a ParentList.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_WebItemImageLite()
    End Function

    Public Function NewV_WebItemImageLite() As V_WebItemImageLite
        Return NewV_WebItemImageLite(True)
    End Function

    ''' <summary>
    ''' False leaves DtoGUID unset and skips defaults, for members that LoadDataFromDto fills
    ''' straight after.
    ''' </summary>
    Public Function NewV_WebItemImageLite(ByVal LoadDefaults As Boolean) As V_WebItemImageLite
        Dim member As New V_WebItemImageLite()
        member.ParentList = Me
        If LoadDefaults Then
            member.DtoGUID = System.Guid.NewGuid()
            member.LoadDefaults()
        End If

        Me.Add(member)

        Return member
    End Function

    Public ReadOnly Property Query As V_WebItemImageLiteQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ClearItems()
        Dim dService As PosBeServiceClient = m_DataManager.DataService
        ' If the call throws, Finally closes the client and the exception propagates, so the loop
        ' never sees this Nothing.
        Dim dtoList() As dtoV_WebItemImageLite = Nothing
        Try
            dtoList = dService.GetV_WebItemImageLites(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            dService.Close()
        End Try
        For Each dto In dtoList
            NewV_WebItemImageLite(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As System.Decimal)
        ClearItems()
        Dim dService As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As dtoV_WebItemImageLite = Nothing
        Try
            dtoList = dService.GetV_WebItemImageLiteWithDetails(Id, m_DataManager.UserAuth)
        Finally
            dService.Close()
        End Try
        ' Each DTO becomes a new member; an empty array leaves the list empty after ClearItems.
        For Each dto In dtoList
            NewV_WebItemImageLite(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_WebItemImageLite)
        ' Only members with changes or inserts, plus DeletedItems, are sent. An untouched list
        ' still makes a call, with an empty array.
        dtoList.AddRange((From s As V_WebItemImageLite In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo As V_WebItemImageLite In DeletedItems Select dBo.GetDto))
        Dim dService As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As dtoV_WebItemImageLite = Nothing
        Try
            dtos = dService.UpdateV_WebItemImageLites(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            dService.Close()
        End Try
        MergeDtos(dtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_WebItemImageLite)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    ' A deleted DTO only removes its matching entry from DeletedItems.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_WebItemImageLite
        Dim result As V_WebItemImageLite = Nothing
        Dim matches As IEnumerable(Of V_WebItemImageLite) = (From s As V_WebItemImageLite In Me Where s.DtoGUID = g Select s)
        ' Matches by DtoGUID; the query is deferred and runs once for Count and again for the
        ' index.
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            result = matches(0)
        Else
            ' An unknown GUID appends a new member without defaults, so no returned row is
            ' dropped.
            result = NewV_WebItemImageLite(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            With DeletedItems(i)
                If .DtoGUID = g Then
                    DeletedItems.RemoveAt(i)
                    Exit For
                End If
            End With
        Next
    End Sub

    Public Function GetClone() As V_WebItemImageLiteCollection
        ' Only the DataManager and the cloned members carry over; Query and OrderbyField start
        ' fresh.
        Dim newCol As New V_WebItemImageLiteCollection(m_DataManager)
        For Each bo In Me
            newCol.Add(bo.GetClone)
        Next
        Return newCol
    End Function

End Class
