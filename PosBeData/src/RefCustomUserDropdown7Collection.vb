''' <summary>
''' Keeps a bindable list of RefCustomUserDropdown7 items in step with the back-end by swapping dto
''' arrays. LoadDataUsingQuery and Update use the DataManager's EmitterDataService when it has one,
''' and otherwise a PosBeServiceClient that is closed after each call. LoadDataWithDetails always
''' uses the client. Both loads clear the list and rebuild it through the factory. Update sends
''' changed, new and deleted items, then MergeDtos folds the reply back in by DtoGUID.
''' </summary>
Public Class RefCustomUserDropdown7Collection
    Inherits GalriVik.BindingListView(Of RefCustomUserDropdown7)

    Private m_QueryHelper As New PosCommon.RefCustomUserDropdown7QueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Supplies the services and UserAuth for every load and save; it stays Nothing after the
    ''' parameterless constructor, and then those calls fail.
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
    ''' Rows that data binding adds go through the same factory, so they get a fresh DtoGUID and
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefCustomUserDropdown7()
    End Function

    Public Function NewRefCustomUserDropdown7() As RefCustomUserDropdown7
        Return NewRefCustomUserDropdown7(True)
    End Function

    ''' <summary>
    ''' Passing False skips the new GUID and the defaults; the load and merge paths do this because
    ''' they call LoadDataFromDto on the result at once.
    ''' </summary>
    Public Function NewRefCustomUserDropdown7(ByVal LoadDefaults As Boolean) As RefCustomUserDropdown7
        Dim r As New RefCustomUserDropdown7
        r.ParentList = Me
        If LoadDefaults Then
            r.DtoGUID = System.Guid.NewGuid
            r.LoadDefaults()
        End If
        Me.Add(r)

        Return r

    End Function


    Public ReadOnly Property Query() As PosCommon.RefCustomUserDropdown7QueryHelper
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

        Dim dtos() As PosCommon.dtoRefCustomUserDropdown7
        Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If ds IsNot Nothing Then
            dtos = ds.GetRefCustomUserDropdown7s(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
            ' Finally closes the client even when the call throws, and the exception still
            ' propagates.
            Try
                dtos = cli.GetRefCustomUserDropdown7s(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                cli.Close()
            End Try
        End If

        ' The list was cleared above, so each dto becomes a new member, in the order the service
        ' returned them.
        For Each dto In dtos
            Me.NewRefCustomUserDropdown7(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()

        Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
        Dim dtos() As PosCommon.dtoRefCustomUserDropdown7 = Nothing
        Try
            ' CType turns the string into an Integer, so "42" becomes 42; a non-numeric id throws
            ' here, and the client is still closed.
            dtos = cli.GetRefCustomUserDropdown7WithDetails(CType(Id, Integer), m_DataManager.UserAuth)
        Finally
            cli.Close()
        End Try
        For Each dto In dtos
            Me.NewRefCustomUserDropdown7(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoRefCustomUserDropdown7)

        ' Only members that report changes or are new are sent, then every entry in DeletedItems;
        ' with nothing pending the call still goes out with an empty array.
        dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim ds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim returndtos() As PosCommon.dtoRefCustomUserDropdown7
        If ds IsNot Nothing Then
            returndtos = ds.UpdateRefCustomUserDropdown7s(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim cli As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                returndtos = cli.UpdateRefCustomUserDropdown7s(dtos.ToArray, m_DataManager.UserAuth)
            Finally
                cli.Close()
            End Try
        End If

        Me.MergeDtos(returndtos)

    End Sub

    ''' <summary>
    ''' A deleted dto clears its pending delete, and any other dto refreshes the member with the
    ''' same DtoGUID; a GUID that no member has yields a new appended member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCustomUserDropdown7)
        For Each dto As PosCommon.dtoRefCustomUserDropdown7 In dtoList
            With dto
                If .IsDeleted = True Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefCustomUserDropdown7
        Dim retItem As RefCustomUserDropdown7 = Nothing

        ' The query is deferred, so Count and items(0) each walk the list; if several members
        ' share g, the first one wins.
        Dim items = (From s In Me Where s.DtoGUID = g Select s)
        If items IsNot Nothing AndAlso items.Count > 0 Then
            retItem = items(0)
        Else
            retItem = Me.NewRefCustomUserDropdown7(False)
        End If

        Return retItem
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one entry, the last match; an earlier duplicate GUID stays.
        For k = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(k).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(k)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this DataManager but starts with a fresh query helper and an empty
    ''' OrderbyField. Pending deletes are not copied. Clones are added with Add rather than the
    ''' factory, so this method sets no ParentList.
    ''' </summary>
    Public Function GetClone() As RefCustomUserDropdown7Collection
        Dim retColl As New RefCustomUserDropdown7Collection(m_DataManager)
        For Each b As RefCustomUserDropdown7 In Me
            retColl.Add(b.GetClone)
        Next
        Return retColl
    End Function
End Class
