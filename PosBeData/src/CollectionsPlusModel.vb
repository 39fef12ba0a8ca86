' Three binding lists, one each for ItemLookup, ItemOption and ItemVendor members, that fill
' themselves from a back-end service, send their edits back and merge what the service returns.
' Loading clears the list, fetches dto records and turns each one into a new member through the
' blank NewXxx(False) path. The records come from the DataManager's EmitterDataService when it has
' one, and from its PosBeServiceClient otherwise. Update collects changed, inserted and
' pending-deleted members as dtos and sends them. It then passes the returned dtos to MergeDtos,
' which matches them to members by DtoGUID. Each list needs a DataManager; an ItemOptionCollection
' can borrow one from its parent V_Item instead.
Option Strict On
Option Explicit On

Imports GalriVik
Imports PosCommon

''' <summary>
''' A list of ItemLookup members. Members are told apart by DtoGUID when server results are merged
''' back in.
''' </summary>
Public Class ItemLookupCollection
    Inherits BindingListView(Of ItemLookup)

    ''' <summary>
    ''' LoadDataUsingQuery sends this helper's DataQuery to the service, so set its criteria before
    ''' loading.
    ''' </summary>
    Private m_QueryHelper As New ItemLookupQueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Supplies both data services and the UserAuth passed on every call. Only the DataManager
    ''' constructor sets it, so a list built with New() cannot load or update.
    ''' </summary>
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        Call MyBase.New()
        m_DataManager = dm
    End Sub

    Public Sub New()
        Call MyBase.New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ' this is where you add a new collection member
    Protected Overrides Function AddNewCore() As Object
        ' Members added through data binding take the defaults path: they get a fresh GUID and
        ' their LoadDefaults values.
        Return NewItemLookup()

    End Function

    ' this is how you add a new collection member
    Public Function NewItemLookup() As ItemLookup
        Return NewItemLookup(True)
    End Function

    ''' <summary>
    ''' Pass True for a row created locally, which gets a new DtoGUID and defaults. Pass False for a
    ''' blank member that will be filled from a dto, which then carries the server's GUID.
    ''' ParentList is set before the Add, so the member already points back to this list when it
    ''' joins it.
    ''' </summary>
    Public Function NewItemLookup(ByVal LoadDefaults As Boolean) As ItemLookup

        Dim dbo As ItemLookup = New ItemLookup
        dbo.ParentList = Me

        If LoadDefaults = True Then
            dbo.DtoGUID = System.Guid.NewGuid
            dbo.LoadDefaults()
        End If
        ' The member is already in the list when it is returned, so callers that fill it
        ' afterwards never add it a second time.
        Call MyBase.Add(dbo)
        Return dbo

    End Function


    Public ReadOnly Property Query() As ItemLookupQueryHelper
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
    Public Overloads Sub LoadDataUsingQuery()
        Call Me.Clear()

        Dim dtoList() As dtoItemLookup

        ' An EmitterDataService takes priority whenever the DataManager has one. Its results
        ' arrive as a sequence, so ToArray turns them into the same array shape the service client
        ' returns.
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetItemLookups(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = m_DataManager.DataService
            ' On success the client is closed. On any failure it is aborted and the original
            ' exception is rethrown, so no open channel is left behind and the caller still sees
            ' the error.
            Try
                dtoList = bes.GetItemLookups(Query.DataQuery, m_DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        ' Each record becomes a member through the blank path, so no new GUID or defaults
        ' overwrite the server's values.
        For Each dto As dtoItemLookup In dtoList
            NewItemLookup(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' This overload only uses the service client. CInt runs inside the Try, so a non-numeric Id
    ''' such as "abc" also aborts the client before the cast error is rethrown.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Call Me.Clear()
        Dim bes As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As dtoItemLookup
        Try
            dtoList = bes.GetItemLookupWithDetails(CInt(Id), m_DataManager.UserAuth)
            bes.Close()
        Catch
            bes.Abort()
            Throw
        End Try

        For Each dto As dtoItemLookup In dtoList
            NewItemLookup(False).LoadDataFromDto(dto)
        Next

    End Sub


    ''' <summary>
    ''' The batch is every member with HasChanges or IsInserted, plus every member in DeletedItems.
    ''' For example, one edited row, one new row and two removed rows send four dtos in one call.
    ''' </summary>
    Public Overrides Sub Update()
        Dim myDtoList As New List(Of dtoItemLookup)
        Dim changes = From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s
        myDtoList.AddRange(From s In changes Select s.GetDto)
        myDtoList.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)

        Dim updateDtos() As dtoItemLookup

        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            updateDtos = eds.UpdateItemLookups(myDtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = m_DataManager.DataService
            Try
                updateDtos = bes.UpdateItemLookups(myDtoList.ToArray, m_DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        ' The reply is merged rather than reloaded, so members keep their identity in the bound
        ' list.
        MergeDtos(updateDtos)

    End Sub

    ''' <summary>
    ''' A dto flagged IsDeleted confirms a deletion and clears its pending entry. Any other dto
    ''' refreshes the member with the same GUID, or becomes a new member if none matches.
    ''' </summary>
    Sub MergeDtos(ByVal dtoList() As dtoItemLookup)
        For Each dto As dtoItemLookup In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Scans the members for a matching DtoGUID and returns the first one found. If none matches,
    ''' it appends a blank member, and the caller fills it from the dto.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As ItemLookup
        Dim dbo As ItemLookup = Nothing
        Dim dbos = From s In Me Where s.DtoGUID = g Select s
        If dbos IsNot Nothing AndAlso dbos.Count > 0 Then
            dbo = dbos(0)
        Else
            dbo = Me.NewItemLookup(False)
        End If
        Return dbo
    End Function


    ''' <summary>
    ''' Scans DeletedItems from the end and removes at most one entry with this GUID. If no entry
    ''' matches, nothing changes.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i As Integer = MyBase.DeletedItems.Count - 1 To 0 Step -1
            If MyBase.DeletedItems.Item(i).DtoGUID = g Then
                MyBase.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ' subclass of autogen partial class ItemLookupCollection - by adding subclass then adding custom methods
    ' you add custom methods or overrides to the collection class

    Public Function GetClone() As ItemLookupCollection


        ' The copy shares this list's DataManager and holds a GetClone of each current member.
        ' Pending deletions, query criteria and OrderbyField are not carried over.
        Dim c As New ItemLookupCollection(m_DataManager)
        For Each dbo As ItemLookup In Me
            c.Add(dbo.GetClone)
        Next
        Return c

    End Function

End Class

''' <summary>
''' Works like ItemLookupCollection, except that it can be owned by a V_Item and its detail load
''' accepts a Decimal Id.
''' </summary>
Public Class ItemOptionCollection
    Inherits BindingListView(Of ItemOption)

    Private m_QueryHelper As New ItemOptionQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        Call MyBase.New()
        m_DataManager = dm
    End Sub
    ' Subhordinate collection constructors
    ' 1. One to many - one parent many children
    Private m_ParentV_Item As V_Item
    ''' <summary>
    ''' Child-list constructor: no DataManager is stored, so the DataManager property must reach it
    ''' through the parent.
    ''' </summary>
    Public Sub New(ByVal parentO As V_Item)
        Call MyBase.New()
        m_ParentV_Item = parentO
    End Sub

    Public Sub New()
        Call MyBase.New()
    End Sub


    ''' <summary>
    ''' Uses this list's own DataManager when it has one, and otherwise the DataManager of the
    ''' parent V_Item's ParentList. The methods below read this property instead of the field so
    ''' that child lists work too.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_Item.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    ' this is where you add a new collection member
    Protected Overrides Function AddNewCore() As Object
        ' Binding-created members get a fresh GUID and defaults, as in NewItemOption(True).
        Return NewItemOption()

    End Function

    ' this is how you add a new collection member
    Public Function NewItemOption() As ItemOption
        Return NewItemOption(True)
    End Function

    ''' <summary>
    ''' True gives a new local row with a new GUID and defaults. False gives a blank member for a
    ''' dto to fill.
    ''' </summary>
    Public Function NewItemOption(ByVal LoadDefaults As Boolean) As ItemOption

        Dim dbo As ItemOption = New ItemOption
        dbo.ParentList = Me

        If LoadDefaults = True Then
            dbo.DtoGUID = System.Guid.NewGuid
            dbo.LoadDefaults()
        End If
        Call MyBase.Add(dbo)
        Return dbo

    End Function


    Public ReadOnly Property Query() As ItemOptionQueryHelper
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
    Public Overloads Sub LoadDataUsingQuery()
        Call Me.Clear()

        Dim dtoList() As dtoItemOption

        ' The data service is chosen per call through the DataManager property, which may come
        ' from the parent V_Item.
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetItemOptions(Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = Me.DataManager.DataService
            ' The client is closed on success, or aborted with the error rethrown, as in the other
            ' loads.
            Try
                dtoList = bes.GetItemOptions(Query.DataQuery, Me.DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        For Each dto As dtoItemOption In dtoList
            NewItemOption(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' The EmitterDataService receives the Decimal Id unchanged. The service client gets it
    ''' truncated toward zero, so 12.9 becomes 12 and -3.7 becomes -3.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Call Me.Clear()

        Dim itemOptions() As dtoItemOption
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            itemOptions = eds.GetItemOptionWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = Me.DataManager.DataService
            Try
                itemOptions = bes.GetItemOptionWithDetails(CInt(Math.Truncate(Id)), Me.DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        ' Each detail record is loaded into a blank member, keeping the server's GUID.
        For Each dto As dtoItemOption In itemOptions
            NewItemOption(False).LoadDataFromDto(dto)
        Next

    End Sub


    Public Overrides Sub Update()
        Dim myDtoList As New List(Of dtoItemOption)
        ' Inserted and changed members are sent together with pending deletions in a single call.
        Dim changes = From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s
        myDtoList.AddRange(From s In changes Select s.GetDto)
        myDtoList.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)

        Dim updateDtos() As dtoItemOption

        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            updateDtos = eds.UpdateItemOptions(myDtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = Me.DataManager.DataService
            Try
                updateDtos = bes.UpdateItemOptions(myDtoList.ToArray, Me.DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        MergeDtos(updateDtos)

    End Sub

    ''' <summary>
    ''' Deleted dtos clear their pending entry; every other dto updates or adds the member with its
    ''' GUID.
    ''' </summary>
    Sub MergeDtos(ByVal dtoList() As dtoItemOption)
        For Each dto As dtoItemOption In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first member whose DtoGUID matches. If there is none, it appends a blank member
    ''' for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As ItemOption
        Dim dbo As ItemOption = Nothing
        Dim dbos = From s In Me Where s.DtoGUID = g Select s
        If dbos IsNot Nothing AndAlso dbos.Count > 0 Then
            dbo = dbos(0)
        Else
            dbo = Me.NewItemOption(False)
        End If
        Return dbo
    End Function


    ''' <summary>
    ''' Removes at most one pending deletion with this GUID, scanning from the end.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i As Integer = MyBase.DeletedItems.Count - 1 To 0 Step -1
            If MyBase.DeletedItems.Item(i).DtoGUID = g Then
                MyBase.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ' subclass of autogen partial class ItemOptionCollection - by adding subclass then adding custom methods
    ' you add custom methods or overrides to the collection class

    Public Function GetClone() As ItemOptionCollection


        ' Only current members are copied. The copy keeps this list's DataManager field and its
        ' parent V_Item, so a clone of a V_Item-owned list still finds its DataManager.
        Dim c As New ItemOptionCollection(m_DataManager)
        c.m_ParentV_Item = m_ParentV_Item
        For Each dbo As ItemOption In Me
            c.Add(dbo.GetClone)
        Next
        Return c

    End Function

End Class

''' <summary>
''' Works like ItemLookupCollection, but its detail load takes a Decimal Id and can use the
''' EmitterDataService.
''' </summary>
Public Class ItemVendorCollection
    Inherits BindingListView(Of ItemVendor)

    Private m_QueryHelper As New ItemVendorQueryHelper
    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Only the DataManager constructor sets this, and every load and update reads it directly.
    ''' </summary>
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        Call MyBase.New()
        m_DataManager = dm
    End Sub

    Public Sub New()
        Call MyBase.New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ' this is where you add a new collection member
    Protected Overrides Function AddNewCore() As Object
        Return NewItemVendor()

    End Function

    ' this is how you add a new collection member
    Public Function NewItemVendor() As ItemVendor
        Return NewItemVendor(True)
    End Function

    ''' <summary>
    ''' True: a local row with a new GUID and defaults. False: a blank member to be filled from a
    ''' dto.
    ''' </summary>
    Public Function NewItemVendor(ByVal LoadDefaults As Boolean) As ItemVendor

        Dim dbo As ItemVendor = New ItemVendor
        dbo.ParentList = Me

        If LoadDefaults = True Then
            dbo.DtoGUID = System.Guid.NewGuid
            dbo.LoadDefaults()
        End If
        Call MyBase.Add(dbo)
        Return dbo

    End Function


    Public ReadOnly Property Query() As ItemVendorQueryHelper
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
    Public Overloads Sub LoadDataUsingQuery()
        Call Me.Clear()

        Dim dtoList() As dtoItemVendor

        ' The EmitterDataService is used when present; otherwise the service client, which is
        ' closed or aborted around the call.
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetItemVendors(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = bes.GetItemVendors(Query.DataQuery, m_DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        ' Server records fill blank members, so their GUIDs and values are kept as returned.
        For Each dto As dtoItemVendor In dtoList
            NewItemVendor(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' The Id is passed unchanged to the EmitterDataService and truncated for the client; for
    ''' example, 7.5 is sent as 7.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Call Me.Clear()

        Dim itemVendors() As dtoItemVendor
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            itemVendors = eds.GetItemVendorWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = m_DataManager.DataService
            Try
                itemVendors = bes.GetItemVendorWithDetails(CInt(Math.Truncate(Id)), m_DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        For Each dto As dtoItemVendor In itemVendors
            NewItemVendor(False).LoadDataFromDto(dto)
        Next

    End Sub


    ''' <summary>
    ''' Changed and inserted members plus DeletedItems are sent as one batch, and the reply is
    ''' merged back in by GUID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim myDtoList As New List(Of dtoItemVendor)
        Dim changes = From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s
        myDtoList.AddRange(From s In changes Select s.GetDto)
        myDtoList.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)

        Dim updateDtos() As dtoItemVendor

        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            updateDtos = eds.UpdateItemVendors(myDtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim bes As PosBeServiceClient = m_DataManager.DataService
            Try
                updateDtos = bes.UpdateItemVendors(myDtoList.ToArray, m_DataManager.UserAuth)
                bes.Close()
            Catch
                bes.Abort()
                Throw
            End Try
        End If

        MergeDtos(updateDtos)

    End Sub

    ''' <summary>
    ''' A dto marked deleted drops its pending deletion; any other dto updates the matching member
    ''' or adds a new one.
    ''' </summary>
    Sub MergeDtos(ByVal dtoList() As dtoItemVendor)
        For Each dto As dtoItemVendor In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' First member with a matching DtoGUID, or a newly appended blank member when none matches.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As ItemVendor
        Dim dbo As ItemVendor = Nothing
        Dim dbos = From s In Me Where s.DtoGUID = g Select s
        If dbos IsNot Nothing AndAlso dbos.Count > 0 Then
            dbo = dbos(0)
        Else
            dbo = Me.NewItemVendor(False)
        End If
        Return dbo
    End Function


    ''' <summary>
    ''' Backward scan that removes only the first matching pending deletion it meets.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i As Integer = MyBase.DeletedItems.Count - 1 To 0 Step -1
            If MyBase.DeletedItems.Item(i).DtoGUID = g Then
                MyBase.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ' subclass of autogen partial class ItemVendorCollection - by adding subclass then adding custom methods
    ' you add custom methods or overrides to the collection class

    Public Function GetClone() As ItemVendorCollection


        ' The clone shares this DataManager and copies current members only; deletions and query
        ' settings start empty.
        Dim c As New ItemVendorCollection(m_DataManager)
        For Each dbo As ItemVendor In Me
            c.Add(dbo.GetClone)
        Next
        Return c

    End Function

End Class
