' Holds the InventoryReceiveDtl lines of an inventory receive as a bindable list that loads from
' and saves to a data service. NewInventoryReceiveDtl creates each line, links it to this list and
' adds it. The loaders and MergeDtos rebuild lines from DTOs, matched by DtoGUID. Update sends
' changed, inserted and deleted lines and merges the reply. The DataManager comes either from the
' constructor or from the parent receive's list. GetCost looks up a nonzero cost among the lines
' for an item.
Imports GalriVik
Imports PosCommon

Public Class InventoryReceiveDtlCollection
    Inherits BindingListView(Of InventoryReceiveDtl)


    Private m_QueryHelper As New InventoryReceiveDtlQueryHelper
    Private m_OrderByField As String = ""         'default sort field 

    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set by the parent constructor and copied by GetClone. It is used only as the fallback source
    ''' of the DataManager.
    ''' </summary>
    Private m_ParentInventoryReceive As InventoryReceive    'Reference to parent Inventory Receive Object

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' A collection built this way has no DataManager of its own and takes the parent's when it
    ''' needs one.
    ''' </summary>
    Public Sub New(parentO As InventoryReceive)

        m_ParentInventoryReceive = parentO

    End Sub
    Public Sub New()

    End Sub

    ''' <summary>
    ''' When no manager was given, the parent must be set and already belong to a list with a
    ''' manager. If neither constructor argument was given, this property fails with a null
    ''' reference.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentInventoryReceive.ParentList.DataManager
            Else
                Return m_DataManager
            End If


        End Get
    End Property

    'Support for the AddNew button of the Binding Source
    Protected Overrides Function AddNewCore() As Object
        Return NewInventoryReceiveDtl()
    End Function

    Public Function NewInventoryReceiveDtl() As InventoryReceiveDtl
        Return NewInventoryReceiveDtl(True)
    End Function

    ''' <summary>
    ''' Passing False skips the new GUID and the defaults. Loading and merging use it that way and
    ''' then fill the line from a DTO.
    ''' </summary>
    Public Function NewInventoryReceiveDtl(ByVal LoadDefaults As Boolean) As InventoryReceiveDtl
        Dim o As New InventoryReceiveDtl()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID() = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function


    Public ReadOnly Property Query() As InventoryReceiveDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal Value As String)
            Me.m_OrderByField = Value
        End Set
    End Property

    ''' <summary>
    ''' The list is cleared and then rebuilt with one line per DTO matching Query.DataQuery. Every
    ''' service access goes through the DataManager property, so the parent fallback applies here as
    ''' well.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtosList As dtoInventoryReceiveDtl()
        Dim emitterDs = Me.DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            ' Calling ToArray on the emitter's result makes it the same array type that the
            ' DataService branch returns.
            dtosList = emitterDs.GetInventoryReceiveDtls(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray()

        Else
            Using ds = Me.DataManager.DataService
                dtosList = ds.GetInventoryReceiveDtls(Me.Query.DataQuery, Me.DataManager.UserAuth)
            End Using
        End If

        For Each dto As dtoInventoryReceiveDtl In dtosList
            Me.NewInventoryReceiveDtl(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()
        Dim dtosList As dtoInventoryReceiveDtl()
        Dim emitterDs = Me.DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            dtosList = emitterDs.GetInventoryReceiveDtlWithDetails(Id, Me.DataManager.UserAuth).ToArray()

        Else
            Using ds = Me.DataManager.DataService
                dtosList = ds.GetInventoryReceiveDtlWithDetails(Id, Me.DataManager.UserAuth)
            End Using
        End If


        For Each dto As dtoInventoryReceiveDtl In dtosList
            Me.NewInventoryReceiveDtl(False).LoadDataFromDto(dto)
        Next


    End Sub
    Public Overrides Sub Update()
        Dim DtoToUpdateList As New List(Of dtoInventoryReceiveDtl)

        ' Unchanged lines are skipped. Every entry of DeletedItems is appended after the changed
        ' and inserted lines.
        DtoToUpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())

        'list of deleted Parents
        DtoToUpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto())

        Dim du As dtoInventoryReceiveDtl()
        Dim emitterDs = Me.DataManager.EmitterDataService
        If emitterDs IsNot Nothing Then
            du = emitterDs.UpdateInventoryReceiveDtls(DtoToUpdateList.ToArray(), Me.DataManager.UserAuth).ToArray()

        Else
            ' This branch closes the service explicitly in Finally instead of a Using block, so
            ' Close runs even if the update throws.
            Dim ds = Me.DataManager.DataService
            Try
                du = ds.UpdateInventoryReceiveDtls(DtoToUpdateList.ToArray(), Me.DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If


        Me.MergeDtos(du)
    End Sub

    ''' <summary>
    ''' Deleted DTOs are only removed from DeletedItems. Other DTOs update the line with the same
    ''' GUID, or a new line is created when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoInventoryReceiveDtl())
        For Each dto As dtoInventoryReceiveDtl In dtoList
            Select Case True
                Case dto.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)            'Remove deleted items
                Case Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As InventoryReceiveDtl
        Dim res As InventoryReceiveDtl = Nothing
        ' A LINQ query is never Nothing. Count walks the list, and the first line with the GUID is
        ' used.
        Dim query = From s In Me Where s.DtoGUID = g Select s
        If query IsNot Nothing AndAlso query.Count > 0 Then
            res = query(0)
        Else
            res = NewInventoryReceiveDtl(False)
        End If
        Return res
    End Function

    'The following should not be necessary unless the no update on delete design is changed
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' The loop goes backwards and returns after the first removal, so one entry at most is
        ' removed.
        For idx As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(idx).DtoGUID = g Then
                DeletedItems.RemoveAt(idx)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Item_ID is converted with CDbl before the comparison, so a non-numeric string throws. Lines
    ''' are scanned in list order and the first nonzero Cost_NR for that item wins. For example,
    ''' costs 0 then 2.5 for item 5 give 2.5. Nothing is returned if no line has one.
    ''' </summary>
    Public Function GetCost(Item_ID As String) As Decimal?

        For Each line In Me

            If line.Item_ID = CDbl(Item_ID) AndAlso line.Cost_NR <> 0 Then

                Return line.Cost_NR

            End If

        Next

        Return Nothing


    End Function

    Public Function GetClone() As InventoryReceiveDtlCollection
        Dim col As New InventoryReceiveDtlCollection(Me.m_DataManager)
        ' Copying the parent keeps the DataManager fallback working for the clone. That matters
        ' when m_DataManager is Nothing.
        col.m_ParentInventoryReceive = m_ParentInventoryReceive
        For Each bo As InventoryReceiveDtl In Me
            col.Add(bo.GetClone)
        Next
        Return col
    End Function

End Class
