' Manages a bindable list of V_UserAutoAuth items loaded from and saved to the back end through a
' PosBeServiceClient taken from the DataManager. Loads run by query criteria or by primary key,
' and both clear the list and rebuild it from the returned DTOs. Update batches changed, inserted
' and deleted items into one call. MergeDtos then folds the server's reply back into the list by
' DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class V_UserAutoAuthCollection
    Inherits BindingListView(Of V_UserAutoAuth)
    Private m_QueryHelper As New V_UserAutoAuthQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    'Overrides because base calls this with "Nothing"
    Protected Overrides Function AddNewCore() As Object
        Return NewV_UserAutoAuth()
    End Function
    Public Function NewV_UserAutoAuth() As V_UserAutoAuth
        Return NewV_UserAutoAuth(True)
    End Function
    ''' <summary>
    ''' With True the item gets a new DtoGUID and its defaults, so it can be saved without a prior
    ''' refresh. With False both are left for LoadDataFromDto to set. The item is appended in both
    ''' cases.
    ''' </summary>
    Public Function NewV_UserAutoAuth(LoadDefaults As Boolean) As V_UserAutoAuth
        Dim ret As New V_UserAutoAuth
        ret.ParentList = Me
        If LoadDefaults Then
            'must allocate a DtoGUID when we create a new object incase we don't ever refresh it from server before saving changes to server.
            ret.DtoGUID = System.Guid.NewGuid

            ret.LoadDefaults()
        End If
        Me.Add(ret)
        Return ret
    End Function


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()
    End Sub

    Public ReadOnly Property Query() As V_UserAutoAuthQueryHelper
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
        ' The list is emptied before the fetch; if the call throws, it stays empty.
        Me.ClearItems()

        Dim DataService As PosBeServiceClient = m_DataManager.DataService
        Dim args() As dtoV_UserAutoAuth = Nothing
        Try
            args = DataService.GetV_UserAutoAuths(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            DataService.Close()
        End Try

        For Each arg As dtoV_UserAutoAuth In args
            Me.NewV_UserAutoAuth(False).LoadDataFromDto(arg)
        Next
    End Sub

    'Load Data based on search criteria of the PK.
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim DataService As PosBeServiceClient = m_DataManager.DataService
        Dim args() As dtoV_UserAutoAuth = Nothing
        Try
            ' The Decimal key becomes Int32 here. Convert.ToInt32 rounds 7.5 to 8 and 6.5 to 6
            ' (halves to even) and throws OverflowException for values beyond Int32.
            args = DataService.GetV_UserAutoAuthWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
        Finally
            DataService.Close()
        End Try

        For Each arg As dtoV_UserAutoAuth In args
            Me.NewV_UserAutoAuth(False).LoadDataFromDto(arg)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoV_UserAutoAuth)
        ' Sends edited or inserted items first, then every item awaiting deletion, in one array.
        dtos.AddRange(From s As V_UserAutoAuth In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo As V_UserAutoAuth In DeletedItems Select dBo.GetDto)

        Dim DataService As PosBeServiceClient = m_DataManager.DataService
        Dim retRows As dtoV_UserAutoAuth() = Nothing
        Try
            retRows = DataService.UpdateV_UserAutoAuths(dtos.ToArray, m_DataManager.UserAuth)
        Finally
            DataService.Close()
        End Try

        MergeDtos(retRows)
    End Sub

    'accepts a subset of data returned by the server and merges it into existing records in memory
    Public Sub MergeDtos(dtoList As dtoV_UserAutoAuth())
        For Each dto As dtoV_UserAutoAuth In dtoList
            With dto
                ' For a deleted row, only the tracked deletion with that GUID is dropped. Other
                ' rows refresh the matching item or become a new one, and items the server omits
                ' are left untouched.
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_UserAutoAuth
        Dim ret As V_UserAutoAuth = Nothing
        Dim q = From s As V_UserAutoAuth In Me Where s.DtoGUID = g Select s
        ' The first item whose DtoGUID equals g wins. Without one, a new item without defaults is
        ' added for the caller to fill.
        If q IsNot Nothing AndAlso q.Count > 0 Then
            ret = q(0)
        Else
            ret = Me.NewV_UserAutoAuth(False)
        End If
        Return ret

    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        'if a item was previously deleted from the Be then we will no longer need to track that item for deletion
        For j As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            ' Walks DeletedItems from the end and removes only the first match found.
            If Me.DeletedItems(j).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(j)
                Return
            End If
        Next
    End Sub
    Public Function GetClone() As V_UserAutoAuthCollection
        ' Items are copied with Add and GetClone. The new collection shares this DataManager but
        ' starts with its own query helper and an empty order field.
        Dim newCol As New V_UserAutoAuthCollection(m_DataManager)
        For Each dBo As V_UserAutoAuth In Me
            newCol.Add(dBo.GetClone)
        Next
        Return newCol
    End Function

End Class
