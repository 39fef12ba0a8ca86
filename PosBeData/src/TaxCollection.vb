' Keeps an editable, bindable list of Tax items in step with the back-end service. Loads clear the
' list and rebuild it from DTOs, fetched through the DataManager's emitter service when one is
' set, or otherwise through a PosBeServiceClient closed after each call. Update first replaces any
' missing tax rate with 0. It then sends the DTOs of changed, inserted and deleted items together
' and merges the reply back by GUID. Every load and update path reads m_DataManager, so the
' collection must be built with a DataManager.
Imports GalriVik

Public Class TaxCollection
    Inherits BindingListView(Of Tax)

#Region "Private Member Variables"
    ''' <summary>
    ''' Holds the query options that LoadDataUsingQuery sends as DataQuery. A clone starts with a
    ''' new, unset helper.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.TaxQueryHelper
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
    ''' New rows from data binding go through NewTax(), which gives them a new GUID and defaults and
    ''' adds them to the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTax()
    End Function

    Public Function NewTax() As Tax
        Return NewTax(True)
    End Function

    ''' <summary>
    ''' Pass True for a brand-new tax, which gets a fresh GUID and its defaults. The load and merge
    ''' paths pass False because a DTO fills the item right after. In both cases the item is linked
    ''' to this list and already added when it is returned.
    ''' </summary>
    Public Function NewTax(ByVal LoadDefaults As Boolean) As Tax
        Dim newItem As New Tax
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

    Public ReadOnly Property Query() As PosCommon.TaxQueryHelper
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
        Dim dtoarray As PosCommon.dtoTax()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.GetTaxs(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to load up the Dto's
            Dim dataService As PosBeServiceClient = m_DataManager.DataService
            ' Finally closes the client whether or not the call throws, and the exception still
            ' reaches the caller.
            Try
                dtoarray = dataService.GetTaxs(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dataService.Close()
            End Try
        End If
        ' If the service returns no array, the list is left empty after ClearItems.
        If dtoarray IsNot Nothing Then
            For Each dto As PosCommon.dtoTax In dtoarray
                Me.NewTax(False).LoadDataFromDto(dto)
            Next
        End If

    End Sub


    ''' <summary>
    ''' The emitter gets Id as a Decimal, while the client call gets CInt(Id), which rounds halves
    ''' to even: 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        ' Load Collection with Details

        ' Clear down the List first, i.e. reset
        Me.ClearItems()
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTax()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.GetTaxWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to load up the Dto's
            Dim dataservice As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoarray = dataservice.GetTaxWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                dataservice.Close()
            End Try
        End If
        ' As in LoadDataUsingQuery, no array from the service leaves the list empty.
        If dtoarray IsNot Nothing Then
            For Each dto As PosCommon.dtoTax In dtoarray
                Me.NewTax(False).LoadDataFromDto(dto)
            Next
        End If

    End Sub

    ''' <summary>
    ''' PreventNullTaxRates runs before the DTOs are built, so each sent DTO is built after its rate
    ''' has been set to 0 when it had none. After the call, the reply is merged into the current
    ''' items rather than reloaded.
    ''' </summary>
    Public Overrides Sub Update()
        PreventNullTaxRates()
        Dim dtoList As New List(Of PosCommon.dtoTax)

        dtoList.AddRange((From s As Tax In Me _
                          Where s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))


        dtoList.AddRange((From dBo As Tax In Me.DeletedItems Select dBo.GetDto))

        ' Call the dataservice to apply the update to the database.
        ' This will get updated Dto's for all Inserts or updates
        Dim lEmitterService = m_DataManager.EmitterDataService
        Dim dtoarray As PosCommon.dtoTax()
        If lEmitterService IsNot Nothing Then
            dtoarray = lEmitterService.UpdateTaxs(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            ' Call the dataservice to apply the update to the database.
            ' This will get updated Dto's for all Inserts or updates
            Dim dataservice As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoarray = dataservice.UpdateTaxs(dtoList.ToArray, DataManager.UserAuth)
            Finally
                dataservice.Close()
            End Try
        End If
        ' Returned DTOs are matched by GUID, so an item inserted in this list is paired with its
        ' saved version instead of being duplicated.
        Me.MergeDtos(dtoarray)

    End Sub

    ''' <summary>
    ''' A deleted DTO only removes its pending entry from DeletedItems. Others refresh the item with
    ''' the matching GUID, or a newly appended one. For example, three returned DTOs with one marked
    ''' deleted drop one pending deletion and refresh or add two items.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTax)
        For Each dto As PosCommon.dtoTax In dtoList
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
    ''' The query is enumerated by Count and again by the index, and the first item in list order
    ''' wins if several share the GUID. The new item from NewTax(False) is already in the list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Tax
        Dim newOrExisting As Tax = Nothing
        ' Look for existing member

        Dim member = (From s As Tax In Me Where s.DtoGUID = g).Select(Function(s) s)

        If member IsNot Nothing AndAlso member.Count > 0 Then
            newOrExisting = member(0)

        Else
            'Add a new member
            newOrExisting = Me.NewTax(False)
        End If
        Return newOrExisting
    End Function
    ''' <summary>
    ''' Walks backwards and exits on the first match, so only one entry goes, the last one with that
    ''' GUID.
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
    ''' The copy shares this DataManager and holds each item's GetClone, but not this collection's
    ''' query options or order field.
    ''' </summary>
    Public Function GetClone() As TaxCollection
        Dim newCollection As New TaxCollection(m_DataManager)
        For Each T As Tax In Me
            newCollection.Add(T.GetClone)
        Next

        Return newCollection
    End Function

    ''' <summary>
    ''' Covers every item in the list, not only changed ones. For example, an item with no rate and
    ''' one with 5 leave this method as 0 and 5.
    ''' </summary>
    Private Sub PreventNullTaxRates()
        For Each taxItem As Tax In Me
            If Not taxItem.Tax_Rate_NR.HasValue Then
                taxItem.Tax_Rate_NR = 0
            End If
        Next

    End Sub

#End Region

End Class
