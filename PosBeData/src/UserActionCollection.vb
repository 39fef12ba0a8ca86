' Keeps a bindable list of UserAction items in step with the data service. LoadDataUsingQuery and
' LoadDataWithDetails rebuild the list from service rows. Update sends pending changes and
' deletions, and MergeDtos applies the rows the service returns, matching them to items by
' DtoGUID. Query loads and updates use the DataManager's EmitterDataService when one is set and a
' PosBeServiceClient otherwise, while LoadDataWithDetails always uses the client.
Option Strict On

Imports GalriVik
Imports PosCommon

Partial Public Class UserActionCollection
    Inherits BindingListView(Of UserAction)

    Private m_QueryHelper As New PosCommon.UserActionQueryHelper
    Private m_OrderByField As String = "Name_TX"
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Every load and update dereferences m_DataManager, so these methods only work on an instance
    ''' built here with a non-null manager.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        If (dm IsNot Nothing) Then m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Called by the binding list when a bound control adds a row; NewUserAction has already given
    ''' the item a new GUID and defaults and added it to the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewUserAction()
    End Function


    Public Function NewUserAction() As UserAction
        Return NewUserAction(True)
    End Function

    ''' <summary>
    ''' Passing False skips both the new GUID and LoadDefaults, so the caller must supply the item's
    ''' data, as the load methods do from dtos. The item is appended to this list in both cases.
    ''' </summary>
    Public Function NewUserAction(ByVal LoadDefaults As Boolean) As UserAction

        Dim tBo As New UserAction
        tBo.ParentList = Me

        If LoadDefaults Then
            tBo.DtoGUID = System.Guid.NewGuid
            tBo.LoadDefaults()
        End If

        Me.Add(tBo)
        Return tBo

    End Function


    Public ReadOnly Property Query() As UserActionQueryHelper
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

        ' The list is emptied before the service call, so if the call throws, the list stays empty
        ' rather than keeping its old rows.
        Me.ClearItems()

        Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtos() As dtoUserAction

        If Not emitterService Is Nothing Then
            dtos = (emitterService.GetUserActions(Query.DataQuery, Me.m_DataManager.UserAuth).ToArray)
        Else
            ' Only ever one user so we can safely just open a new dataService.
            Using ds As PosBeServiceClient = m_DataManager.DataService
                dtos = ds.GetUserActions(Query.DataQuery, Me.m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtos
            Dim tBo As UserAction = NewUserAction(False)
            tBo.LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Clears the list first and then converts Id with CInt, so "12" asks for action 12 while a
    ''' non-numeric Id throws after the list is already empty. Unlike LoadDataUsingQuery, this
    ''' always goes through the service client, even when an emitter service is set.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)

        Me.ClearItems()

        Using ds As PosBeServiceClient = m_DataManager.DataService
            Dim dtos() As dtoUserAction = ds.GetUserActionWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
            For Each dto In dtos
                Dim tBo As UserAction = NewUserAction(False)
                tBo.LoadDataFromDto(dto)
            Next
        End Using

    End Sub

    Public Overrides Sub Update()

        Dim t As New List(Of dtoUserAction)

        ' Only items that report changes or are new are sent, followed by every entry in
        ' DeletedItems; unchanged items are left out of the request.
        t.AddRange((From s In Me Where (s.HasChanges = True) Or (s.IsInserted = True) Select s.GetDto))

        t.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtos() As dtoUserAction

        If Not emitterService Is Nothing Then
            dtos = (emitterService.UpdateUserActions(t.ToArray, Me.m_DataManager.UserAuth).ToArray)
        Else
            ' Only ever one user so we can safely just open a new dataService.
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            ' Close runs in Finally, so the client is released whether or not UpdateUserActions
            ' throws.
            Try
                dtos = ds.UpdateUserActions(t.ToArray, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If


        MergeDtos(dtos)

    End Sub

    ''' <summary>
    ''' Deleted rows just clear their tracking entry from DeletedItems. Every other row overwrites
    ''' the item with the matching DtoGUID, or is appended as a new item when no match exists.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoUserAction)

        For Each tDto In dtoList

            With tDto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(tDto)
                End If
            End With

        Next

    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As UserAction
        Dim ret As UserAction = Nothing
        Dim ll As IEnumerable(Of UserAction) = (From s In Me Where s.DtoGUID = g Select s)

        ' Count enumerates the query, and a LINQ query is never Nothing. With duplicate GUIDs the
        ' first item in list order wins, and with no match a bare new item is added.
        If (Not ll Is Nothing) AndAlso (ll.Count > 0) Then
            ret = ll(0)
        Else
            ret = NewUserAction(False)
        End If
        Return ret
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks DeletedItems backwards and removes only the first match found, which is the last
        ' matching entry; a GUID not present is ignored.
        For i As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the items currently in the list are cloned into the new collection, which shares this
    ''' DataManager; pending deletions stay with the original.
    ''' </summary>
    Public Function GetClone() As UserActionCollection
        Dim l As New UserActionCollection(m_DataManager)

        For Each t As UserAction In Me
            l.Add(t.GetClone)
        Next

        Return l

    End Function

End Class
