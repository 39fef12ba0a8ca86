' Loads, saves and merges a bindable list of User items against the data service. The ordinary
' query and detail loads send DataManager.UserAuth, while the Salt variants send
' Pbkdf2Encryption.GetInitialString in its place. Update collects changed, inserted and deleted
' users, sends them, and hands the reply to MergeDtos, which matches rows to items by DtoGUID.
' Each service call first tries the DataManager's EmitterDataService and falls back to a
' PosBeServiceClient, which is released once the call returns.
Option Strict On

Imports GalriVik
Imports PosCommon

Partial Public Class UserCollection
    Inherits BindingListView(Of User)

    Private m_OrderByField As String = ""

    ''' <summary>
    ''' A Nothing manager leaves m_DataManager Nothing, and every load and Update would then fail on
    ''' its first line that reads it.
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
    ''' The binding list calls this for a new row; the user returned already carries a fresh GUID
    ''' and defaults and sits in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewUser()
    End Function


    Public Function NewUser() As User
        Return NewUser(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the user gets neither a GUID nor defaults, which the load paths rely
    ''' on before filling it from a dto; the item is added to the list either way.
    ''' </summary>
    Public Function NewUser(ByVal LoadDefaults As Boolean) As User

        Dim tBo As New User
        tBo.ParentList = Me

        If LoadDefaults Then
            tBo.DtoGUID = System.Guid.NewGuid
            tBo.LoadDefaults()
        End If

        Me.Add(tBo)
        Return tBo

    End Function


    Public ReadOnly Property Query() As UserQueryHelper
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

        ' The list is cleared before the call, so every load replaces the contents, and a failed
        ' call leaves the list empty.
        Me.ClearItems()

        Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtos() As dtoUser

        If Not emitterService Is Nothing Then
            dtos = (emitterService.GetUsers(Query.DataQuery, Me.m_DataManager.UserAuth).ToArray)
        Else
            ' Only ever one user so we can safely just open a new dataService.
            Using ds As PosBeServiceClient = m_DataManager.DataService
                dtos = ds.GetUsers(Query.DataQuery, Me.m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtos
            Dim tBo As User = NewUser(False)
            tBo.LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Sends Pbkdf2Encryption.GetInitialString where other loads send UserAuth. A Nothing result
    ''' array and Nothing rows are both skipped, so a failed lookup leaves an empty list instead of
    ''' throwing.
    ''' </summary>
    Public Sub LoadDataUsingQuerySalt()

        Me.ClearItems()

        Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtos() As dtoUser

        If Not emitterService Is Nothing Then
            dtos = (emitterService.GetUserSalt(Query.DataQuery, Pbkdf2Encryption.GetInitialString).ToArray)
        Else
            ' Only ever one user so we can safely just open a new dataService.
            Using ds As PosBeServiceClient = m_DataManager.DataService
                dtos = ds.GetUserSalt(Query.DataQuery, Pbkdf2Encryption.GetInitialString)
            End Using
        End If

        If dtos IsNot Nothing Then
            For Each dto In dtos
                If dto IsNot Nothing Then
                    Dim tBo As User = NewUser(False)
                    tBo.LoadDataFromDto(dto)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Makes the same call as LoadDataUsingQuerySalt, but treats a Nothing result array as a
    ''' failure and throws after the list has already been cleared. Nothing rows inside a returned
    ''' array are still skipped, and an empty array just leaves the list empty.
    ''' </summary>
    Public Sub LoadDataUsingQuerySaltForWarmAuth()

        Me.ClearItems()

        Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtos() As dtoUser

        If Not emitterService Is Nothing Then
            dtos = (emitterService.GetUserSalt(Query.DataQuery, Pbkdf2Encryption.GetInitialString).ToArray)
        Else
            ' Only ever one user so we can safely just open a new dataService.
            Using ds As PosBeServiceClient = m_DataManager.DataService
                dtos = ds.GetUserSalt(Query.DataQuery, Pbkdf2Encryption.GetInitialString)
            End Using
        End If

        If dtos IsNot Nothing Then
            For Each dto In dtos
                If dto IsNot Nothing Then
                    Dim tBo As User = NewUser(False)
                    tBo.LoadDataFromDto(dto)
                End If
            Next
        Else
            Throw New Exception("Could not access database. This can often be resolved by rebooting the server.")
        End If

    End Sub


    ''' <summary>
    ''' Id is a Decimal. The emitter path passes it unchanged, while the client path converts it
    ''' with Convert.ToInt32, which rounds halves to even: 2.5 asks for user 2 and 3.5 for user 4. A
    ''' value outside Int32 range throws OverflowException.
    ''' </summary>
    Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()

Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

Dim dtos() As dtoUser

If Not emitterService Is Nothing Then
dtos = (emitterService.GetUserWithDetails(Id, Me.m_DataManager.UserAuth).ToArray)
Else
            Using ds As PosBeServiceClient = m_DataManager.DataService
                dtos = ds.GetUserWithDetails(Convert.ToInt32(Id), Me.m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtos
            Dim tBo As User = NewUser(False)
            tBo.LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Both paths convert Id with Convert.ToInt32 before the call, and they send
    ''' Pbkdf2Encryption.GetInitialString instead of UserAuth.
    ''' </summary>
    Public Sub LoadDataWithDetailsSalt(ByVal Id As Decimal)

        Me.ClearItems()

        Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtos() As dtoUser

        If Not emitterService Is Nothing Then
            dtos = (emitterService.GetUserWithDetailsSalt(Convert.ToInt32(Id), Pbkdf2Encryption.GetInitialString).ToArray)
        Else
            Using ds As PosBeServiceClient = m_DataManager.DataService
                dtos = ds.GetUserWithDetailsSalt(Convert.ToInt32(Id), Pbkdf2Encryption.GetInitialString)
            End Using
        End If

        For Each dto In dtos
            Dim tBo As User = NewUser(False)
            tBo.LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim t As New List(Of dtoUser)

        ' Changed or inserted users are listed first, then all users in DeletedItems, so the reply
        ' covers every pending change.
        t.AddRange((From s In Me Where (s.HasChanges = True) Or (s.IsInserted = True) Select s.GetDto))

        t.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtos() As dtoUser

        If Not emitterService Is Nothing Then
            dtos = (emitterService.UpdateUsers(t.ToArray, Me.m_DataManager.UserAuth).ToArray)
        Else
            ' Only ever one user so we can safely just open a new dataService.
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            ' The explicit Finally closes the client even when UpdateUsers throws, and the
            ' exception then propagates before MergeDtos runs.
            Try
                dtos = ds.UpdateUsers(t.ToArray, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        MergeDtos(dtos)

    End Sub

    ''' <summary>
    ''' For each returned row, a deleted flag only removes the matching entry from DeletedItems.
    ''' Other rows refresh the user with the same DtoGUID, or are appended as new users when none
    ''' matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoUser)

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

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As User
        Dim ret As User = Nothing
        Dim ll As IEnumerable(Of User) = (From s In Me Where s.DtoGUID = g Select s)

        ' The query result is never Nothing, so Count decides. The first matching user in list
        ' order is returned, and if none matches, a new user without defaults is added and
        ' returned.
        If (Not ll Is Nothing) AndAlso (ll.Count > 0) Then
            ret = ll(0)
        Else
            ret = NewUser(False)
        End If
        Return ret
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Searches from the last entry down and removes just one match, so a GUID listed twice
        ' leaves its earlier entry in place.
        For i As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If (Me.DeletedItems(i).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

End Class
