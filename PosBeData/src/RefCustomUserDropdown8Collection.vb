''' <summary>
''' Keeps a bindable list of RefCustomUserDropdown8 items in step with the back-end by swapping dto
''' arrays. The query load and Update call the DataManager's EmitterDataService when one exists, and
''' otherwise open a PosBeServiceClient and close it in Finally. LoadDataWithDetails always goes
''' through the client. Each load clears the list and rebuilds members with LoadDataFromDto. Update
''' sends the pending changes, then MergeDtos matches the reply to members by DtoGUID.
''' </summary>
Public Class RefCustomUserDropdown8Collection
    Inherits GalriVik.BindingListView(Of RefCustomUserDropdown8)

    Private m_QueryHelper As New PosCommon.RefCustomUserDropdown8QueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Holds the services and UserAuth used by every load and save; it is Nothing when the
    ''' parameterless constructor is used.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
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
    ''' Binding-initiated adds go through the factory, so they get a new DtoGUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefCustomUserDropdown8()
    End Function

    Public Function NewRefCustomUserDropdown8() As RefCustomUserDropdown8
        Return NewRefCustomUserDropdown8(True)
    End Function

    ''' <summary>
    ''' True gives the new member a fresh GUID and defaults; False leaves both for the
    ''' LoadDataFromDto call that the load and merge paths make right after.
    ''' </summary>
    Public Function NewRefCustomUserDropdown8(ByVal LoadDefaults As Boolean) As RefCustomUserDropdown8
        Dim r As New RefCustomUserDropdown8
        r.ParentList = Me
        If LoadDefaults Then
            r.DtoGUID = System.Guid.NewGuid
            r.LoadDefaults()
        End If
        Me.Add(r)

        Return r

    End Function


    Public ReadOnly Property Query() As PosCommon.RefCustomUserDropdown8QueryHelper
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
        Me.ClearItems()

        Dim dtos() As PosCommon.dtoRefCustomUserDropdown8
        Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If ds IsNot Nothing Then
            dtos = ds.GetRefCustomUserDropdown8s(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
            ' Finally releases the client whether or not the call succeeds; an exception still
            ' reaches the caller.
            Try
                dtos = cli.GetRefCustomUserDropdown8s(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                cli.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewRefCustomUserDropdown8(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()

        Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
        Dim dtos() As PosCommon.dtoRefCustomUserDropdown8 = Nothing
        Try
            ' The string id must convert to Integer; "17" works, while "abc" throws before the
            ' fetch, after the client has already been obtained.
            dtos = cli.GetRefCustomUserDropdown8WithDetails(CType(Id, Integer), m_DataManager.UserAuth)
        Finally
            cli.Close()
        End Try
        For Each dto In dtos
            Me.NewRefCustomUserDropdown8(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoRefCustomUserDropdown8)

        ' Sends changed or inserted members first, then every entry in DeletedItems; an unchanged
        ' list still makes the call, with an empty array.
        dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim returndtos() As PosCommon.dtoRefCustomUserDropdown8
        If ds IsNot Nothing Then
            returndtos = ds.UpdateRefCustomUserDropdown8s(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                returndtos = cli.UpdateRefCustomUserDropdown8s(dtos.ToArray, m_DataManager.UserAuth)
            Finally
                cli.Close()
            End Try
        End If

        ' Merging instead of reloading leaves members that were not sent as they are.
        Me.MergeDtos(returndtos)

    End Sub

    ''' <summary>
    ''' Deleted dtos remove their pending delete by GUID; the rest update the member with that GUID,
    ''' or a newly appended one if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCustomUserDropdown8)
        For Each dto As PosCommon.dtoRefCustomUserDropdown8 In dtoList
            With dto
                If .IsDeleted = True Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefCustomUserDropdown8
        Dim retItem As RefCustomUserDropdown8 = Nothing

        ' Deferred query: Count and the index each enumerate again, and the first match is used
        ' when GUIDs repeat.
        Dim items = (From s In Me Where s.DtoGUID = g Select s)
        If items IsNot Nothing AndAlso items.Count > 0 Then
            retItem = items(0)
        Else
            retItem = Me.NewRefCustomUserDropdown8(False)
        End If

        Return retItem
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Stops after one removal, so only the last matching pending delete goes.
        For k = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(k).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(k)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The new collection shares the DataManager but not the query helper, OrderbyField or pending
    ''' deletes; members go in through Add, not the factory, so ParentList is not set here.
    ''' </summary>
    Public Function GetClone() As RefCustomUserDropdown8Collection
        Dim retColl As New RefCustomUserDropdown8Collection(m_DataManager)
        For Each b As RefCustomUserDropdown8 In Me
            retColl.Add(b.GetClone)
        Next
        Return retColl
    End Function
End Class
