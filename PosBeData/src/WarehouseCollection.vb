' Keeps a bindable list of Warehouse objects in step with a back end chosen on each call. The
' DataManager's EmitterDataService is used when it is set; otherwise its DataService is used and
' closed after the call. LoadDataUsingQuery and LoadDataWithDetails replace the contents with one
' item per returned DTO. Update sends changed, inserted and deleted warehouses in one batch, and
' MergeDtos matches the reply back to members by DtoGUID. Items built from DTOs skip defaults,
' while items added through AddNew get a fresh GUID first.
Imports System.Web.Services.Description
Imports Emitter


Public Class WarehouseCollection
    Inherits GalriVik.BindingListView(Of Warehouse)

    Private m_QueryHelper As New PosCommon.WarehouseQueryHelper

    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Every load and update reads its services and UserAuth from this DataManager, so it must be
    ''' set before those calls.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    Protected Overrides Function AddNewCore() As Object
        Return NewWarehouse()
    End Function


    Public Function NewWarehouse() As Warehouse
        Return NewWarehouse(True)
    End Function

    Public Function NewWarehouse(ByVal LoadDefaults As Boolean) As Warehouse
        ' ParentList ties the warehouse to this list. Without defaults, the DtoGUID is left for
        ' the caller to fill from a DTO.
        Dim iI = New Warehouse With {.ParentList = Me}
        If LoadDefaults Then
            iI.DtoGUID = Guid.NewGuid
            iI.LoadDefaults()
        End If
        Me.Add(iI)
        Return iI
    End Function

    Public ReadOnly Property Query() As PosCommon.WarehouseQueryHelper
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
        ' The emitter service wins whenever present. Its result is converted with ToArray, and it
        ' is not closed here, unlike DataService below.
        Dim eds = m_DataManager.EmitterDataService
        Dim iDtos As PosCommon.dtoWarehouse()
        If eds IsNot Nothing Then
            iDtos = eds.GetWarehouses(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim iDs = m_DataManager.DataService
            Try
                iDtos = iDs.GetWarehouses(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Close runs even when the fetch throws. The list, cleared above, then stays
                ' empty.
                iDs.Close()
            End Try
        End If
        For Each iDto In iDtos
            Me.NewWarehouse(False).LoadDataFromDto(iDto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        ' Same flow as LoadDataUsingQuery but keyed by Id. Every returned DTO becomes an item, so
        ' the list may hold more than one warehouse.
        Me.ClearItems()
        Dim eds = m_DataManager.EmitterDataService
        Dim iDtos As PosCommon.dtoWarehouse()
        If eds IsNot Nothing Then
            iDtos = eds.GetWarehouseWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim iDs = m_DataManager.DataService
            Try
                iDtos = iDs.GetWarehouseWithDetails(Id, m_DataManager.UserAuth)
            Finally
                iDs.Close()
            End Try
        End If
        For Each iDto In iDtos
            Me.NewWarehouse(False).LoadDataFromDto(iDto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList = New List(Of PosCommon.dtoWarehouse)
        ' Only dirty or new warehouses are sent, plus every deleted one. For example, three rows
        ' with one edited and one deletion give two DTOs.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim eds = m_DataManager.EmitterDataService
        Dim iDtos As PosCommon.dtoWarehouse()
        ' The same emitter-first choice as in the loads, so reads and writes go to the same back
        ' end while EmitterDataService is unchanged.
        If eds IsNot Nothing Then
            iDtos = eds.UpdateWarehouses(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else
            Dim iDs = m_DataManager.DataService
            Try
                iDtos = iDs.UpdateWarehouses(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                iDs.Close()
            End Try
        End If
        MergeDtos(iDtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoWarehouse)
        For Each iDto In dtoList
            With iDto
                If .IsDeleted Then
                    ' A deleted DTO clears its pending deletion. Any other DTO refreshes the
                    ' matching member or appends one.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(iDto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Warehouse
        Dim iR As Warehouse = Nothing
        Dim iRs = (From s In Me
                   Where s.DtoGUID = g
                   Select s)
        ' A new warehouse is appended on a miss, so a repeated GUID later in the same reply hits
        ' it. When GUIDs repeat, the first match wins.
        If iRs IsNot Nothing AndAlso iRs.Count > 0 Then
            iR = iRs(0)
        Else
            iR = Me.NewWarehouse(False)
        End If
        Return iR
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Backward scan, one removal at most. An unknown GUID leaves DeletedItems as it is.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As WarehouseCollection
        ' The copy shares the DataManager. Clones are added with Add, so their ParentList and GUID
        ' are whatever Warehouse.GetClone gives.
        Dim iNewList = New WarehouseCollection(m_DataManager)
        For Each iItem In Me
            iNewList.Add(iItem.GetClone)
        Next
        Return iNewList
    End Function

End Class
