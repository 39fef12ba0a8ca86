' Holds a bindable list of inventory receive detail objects and moves them to and from a data
' service as DTOs. The load methods empty the list, fetch a DTO array through the emitter service
' when DataManager has one and otherwise through DataService, and turn each DTO into a member
' through the factory with defaults skipped. Update sends changed, inserted and deleted members,
' and MergeDtos then folds the returned DTOs back in by GUID. Every load or update reaches through
' the DataManager given to the constructor, so it must be set first.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Public Class Tbl_InventoryReceiveDtlCollection
    Inherits BindingListView(Of Tbl_InventoryReceiveDtl)


    ''' <summary>
    ''' Criteria object reached through the Query property; its DataQuery is what LoadDataUsingQuery
    ''' sends to the service.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.Tbl_InventoryReceiveDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Every data call reads its services and UserAuth from this DataManager, so a collection built
    ''' with the parameterless constructor has it as Nothing.
    ''' </summary>
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
        ' Code generated for development purposes only. This constructor should
        ' not be used in production apps.
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Routes the binding AddNew path through the factory, so rows added from a bound grid get a
    ''' fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTbl_InventoryReceiveDtl()
    End Function

    Public Function NewTbl_InventoryReceiveDtl() As Tbl_InventoryReceiveDtl
        Return NewTbl_InventoryReceiveDtl(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True the item gets a new GUID and its defaults; with False both are
    ''' skipped so a DTO can fill it. Either way the item is parented to this list and appended
    ''' before it is returned, so callers must not Add it again.
    ''' </summary>
    Public Function NewTbl_InventoryReceiveDtl(LoadDefaults As Boolean) As Tbl_InventoryReceiveDtl
        Dim newObject As Tbl_InventoryReceiveDtl = New Tbl_InventoryReceiveDtl()
        newObject.ParentList = Me
        If LoadDefaults Then
            newObject.DtoGUID = System.Guid.NewGuid()
            newObject.LoadDefaults()
        End If

        Me.Add(newObject)

        Return newObject
    End Function
    Public ReadOnly Property Query As Tbl_InventoryReceiveDtlQueryHelper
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

    ''' <summary>
    ''' Replaces the current contents with the rows that match Query.DataQuery.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList As dtoTbl_InventoryReceiveDtl()
        Dim dataSrv As EmitterDataService = m_DataManager.EmitterDataService
        ' Without an emitter service the fall-back DataService is used and closed in Finally, so
        ' it is closed even when the fetch throws.
        If dataSrv Is Nothing Then
            With m_DataManager.DataService
                Try
                    dtoList = .GetTbl_InventoryReceiveDtls(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        Else
            ' The emitter path returns an IEnumerable, which is copied to an array so both
            ' branches feed the same loop.
            Dim list As IEnumerable(Of dtoTbl_InventoryReceiveDtl) = dataSrv.GetTbl_InventoryReceiveDtls(Me.Query.DataQuery, m_DataManager.UserAuth)
            dtoList = list.ToArray()
        End If

        For Each dto As dtoTbl_InventoryReceiveDtl In dtoList
            Dim bo As Tbl_InventoryReceiveDtl = NewTbl_InventoryReceiveDtl(False)
            bo.LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Same flow as LoadDataUsingQuery but selects by Id; the DataService call gets Id converted
    ''' with CInt, while the emitter call takes the Decimal unchanged.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoTbl_InventoryReceiveDtl()
        Dim dataSrv As EmitterDataService = m_DataManager.EmitterDataService
        If dataSrv Is Nothing Then
            With m_DataManager.DataService
                Try
                    dtoList = .GetTbl_InventoryReceiveDtlWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        Else
            Dim list As IEnumerable(Of dtoTbl_InventoryReceiveDtl) = dataSrv.GetTbl_InventoryReceiveDtlWithDetails(Id, m_DataManager.UserAuth)
            dtoList = list.ToArray()
        End If

        For Each dto As dtoTbl_InventoryReceiveDtl In dtoList
            Dim bo As Tbl_InventoryReceiveDtl = NewTbl_InventoryReceiveDtl(False)
            bo.LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoTbl_InventoryReceiveDtl)
        ' Only edited or newly inserted members are sent, plus every deleted item; for example,
        ' three members with one edited and one inserted, plus one deleted item, send three DTOs.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto()))

        Dim dtos As dtoTbl_InventoryReceiveDtl()
        Dim dataSrv As EmitterDataService = m_DataManager.EmitterDataService
        If dataSrv Is Nothing Then
            With m_DataManager.DataService
                Try
                    dtos = .UpdateTbl_InventoryReceiveDtls(dtoList.ToArray(), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With

        Else
            Dim list As IEnumerable(Of dtoTbl_InventoryReceiveDtl) = dataSrv.UpdateTbl_InventoryReceiveDtls(dtoList.ToArray(), m_DataManager.UserAuth)
            dtos = list.ToArray()
        End If
        ' The DTOs the service returns are merged back so this list reflects the result of the
        ' update.
        Me.MergeDtos(dtos)
    End Sub
    ''' <summary>
    ''' A DTO flagged deleted drops the matching entry from DeletedItems; any other DTO overwrites
    ''' the member with the same GUID, or a newly appended member when none matches.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoTbl_InventoryReceiveDtl())
        For Each dto As dtoTbl_InventoryReceiveDtl In dtoList
            Dim d As dtoTbl_InventoryReceiveDtl = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
            Else
                Dim bo As Tbl_InventoryReceiveDtl = GetMatchingOrNewMemberByGUID(d.DtoGUID)
                bo.LoadDataFromDto(dto)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the first member whose DtoGUID equals g; on a miss a new member without defaults is
    ''' appended and returned, so a miss grows the list by one.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Tbl_InventoryReceiveDtl
        Dim current As Tbl_InventoryReceiveDtl = Nothing
        Dim it = From s In Me Where s.DtoGUID = g Select s

        If it IsNot Nothing AndAlso it.Count > 0 Then
            current = it(0)
        Else
            current = NewTbl_InventoryReceiveDtl(False)

        End If
        Return current
    End Function

    ''' <summary>
    ''' Walks DeletedItems from the end and stops at the first hit, so only the last entry with that
    ''' GUID is removed; an unknown GUID removes nothing.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' Clones each member through its own GetClone into a new collection that shares the same
    ''' DataManager but starts with a fresh Query helper and an empty OrderbyField; items are added
    ''' directly, not through the factory.
    ''' </summary>
    Public Function GetClone() As Tbl_InventoryReceiveDtlCollection

        Dim cloneObject As New Tbl_InventoryReceiveDtlCollection(m_DataManager)
        For Each item As Tbl_InventoryReceiveDtl In Me
            cloneObject.Add(item.GetClone())
        Next
        Return cloneObject
    End Function
End Class
