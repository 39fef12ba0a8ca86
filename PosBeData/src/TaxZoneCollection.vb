' Keeps an editable, bindable list of TaxZone items in step with the back-end service. Loads clear
' the list and refill it from DTOs obtained either through the DataManager's emitter service, when
' set, or through a PosBeServiceClient that is closed after each call. Update sends one batch of
' DTOs for changed, inserted and deleted items, then merges the returned DTOs back by GUID. Every
' load and update path reads m_DataManager, so the collection must be built with a DataManager.
Imports GalriVik

Public Class TaxZoneCollection
    Inherits BindingListView(Of TaxZone)

#Region "Private Member Variables"
    ''' <summary>
    ''' One helper per collection. Callers set its options before LoadDataUsingQuery, which sends
    ''' its DataQuery. GetClone does not carry it over.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.TaxZoneQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
#End Region

#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so the load and Update methods cannot run on a collection
    ''' built this way.
    ''' </summary>
    Public Sub New()
        'dummy constructor used when called fromCSV
    End Sub

#End Region

#Region "Factory Methods"

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Binding-created rows come through NewTaxZone(), so they get a new GUID, defaults and a place
    ''' in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTaxZone()
    End Function

    Public Function NewTaxZone() As TaxZone
        Return NewTaxZone(True)
    End Function

    ''' <summary>
    ''' True is for a brand-new zone, which needs a fresh GUID and its defaults. The load and merge
    ''' paths pass False and fill the item from a DTO straight after. The item is linked to this
    ''' list and added before it is returned.
    ''' </summary>
    Public Function NewTaxZone(ByVal LoadDefaults As Boolean) As TaxZone
        Dim newItem As New TaxZone
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)

        Return newItem
    End Function

#End Region

#Region "Public Properties"

    Public ReadOnly Property Query() As PosCommon.TaxZoneQueryHelper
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

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' The fetched DTOs replace the list's contents and are not merged with existing items.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        ' Load Collection using current Query options
        ' Clear down the List first, i.e. reset
        Me.ClearItems()
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTaxZone()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.GetTaxZones(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to load up the Dto's
            Dim dataService As PosBeServiceClient = m_DataManager.DataService
            ' Finally closes the client even if the call throws, and the exception still reaches
            ' the caller.
            Try
                dtoarray = dataService.GetTaxZones(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dataService.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoTaxZone In dtoarray
            Me.NewTaxZone(False).LoadDataFromDto(dto)
        Next

    End Sub


    ''' <summary>
    ''' The emitter gets Id as a Decimal, but the client call gets CInt(Id), which rounds halves to
    ''' even: 4.5 becomes 4 and 5.5 becomes 6.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        ' Load Collection with Details

        ' Clear down the List first, i.e. reset
        Me.ClearItems()
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTaxZone()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.GetTaxZoneWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to load up the Dto's
            Dim dataservice As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoarray = dataservice.GetTaxZoneWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                dataservice.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoTaxZone In dtoarray
            Me.NewTaxZone(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Only changed or inserted items and every pending deletion are sent, in one call. The reply
    ''' is merged into the existing items instead of reloading the list.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoTaxZone)

        dtoList.AddRange((From s As TaxZone In Me _
                          Where s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))


        dtoList.AddRange((From dBo As TaxZone In Me.DeletedItems Select dBo.GetDto))


        ' Call the dataservice to apply the update to the database.
        ' This will get updated Dto's for all Inserts or updates
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTaxZone()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.UpdateTaxZones(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to apply the update to the database.
            ' This will get updated Dto's for all Inserts or updates
            Dim dataservice As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoarray = dataservice.UpdateTaxZones(dtoList.ToArray, DataManager.UserAuth)
            Finally
                dataservice.Close()
            End Try
        End If
        Me.MergeDtos(dtoarray)

    End Sub

    ''' <summary>
    ''' Deleted DTOs only clear their pending entry from DeletedItems. Every other DTO refreshes the
    ''' item with its GUID, or a new appended item. For example, a reply with two deleted DTOs and
    ''' one updated DTO drops two pending deletions and refreshes or adds one item.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTaxZone)
        For Each dto As PosCommon.dtoTaxZone In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' The query is enumerated once for Count and again for the index. With duplicate GUIDs, the
    ''' first item in list order is returned. A created item is already in the list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As TaxZone
        Dim newOrExisting As TaxZone = Nothing
        ' Look for existing member

        Dim member = (From s As TaxZone In Me Where s.DtoGUID = g).Select(Function(s) s)

        If member IsNot Nothing AndAlso member.Count > 0 Then
            newOrExisting = member(0)

        Else
            'Add a new member
            newOrExisting = Me.NewTaxZone(False)
        End If
        Return newOrExisting
    End Function
    ''' <summary>
    ''' Scans from the end and stops at the first match, so at most one entry is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For index As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this DataManager and holds each item's GetClone, but has its own empty query
    ''' options and order field.
    ''' </summary>
    Public Function GetClone() As TaxZoneCollection
        Dim newCollection As New TaxZoneCollection(m_DataManager)
        For Each T As TaxZone In Me
            newCollection.Add(T.GetClone)
        Next

        Return newCollection
    End Function

#End Region

End Class
