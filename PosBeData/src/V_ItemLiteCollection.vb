' Binds a list of V_ItemLite items to the PosBeServiceClient obtained from the DataManager. Loads
' clear the list and rebuild it from DTOs, one undefaulted item per DTO. Here the detail load
' yields exactly one item, and a separate call counts matching rows without loading them. Update
' posts changed, inserted and deleted items' DTOs, and MergeDtos reconciles the reply by DtoGUID.
' All service calls read the DataManager from the one-argument constructor.
Imports System
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_ItemLiteCollection
    Inherits BindingListView(Of V_ItemLite)

    ''' <summary>
    ''' Criteria set on this helper persist across LoadDataUsingQuery and CountDataUsingQuery calls,
    ''' which both pass its DataQuery.
    ''' </summary>
    Private m_QueryHelper As V_ItemLiteQueryHelper = New V_ItemLiteQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so the service-calling methods require the other
    ''' constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_ItemLite()
    End Function

    Public Function NewV_ItemLite() As V_ItemLite
        Return NewV_ItemLite(True)
    End Function

    ''' <summary>
    ''' False leaves DtoGUID unset and skips defaults, for items filled straight from a DTO. Both
    ''' paths set ParentList and append the item, so the returned item is already in the list.
    ''' </summary>
    Public Function NewV_ItemLite(ByVal LoadDefaults As Boolean) As V_ItemLite
        Dim newItem As V_ItemLite = New V_ItemLite()
        newItem.ParentList = Me
        If (LoadDefaults) Then
            newItem.DtoGUID = System.Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Add(newItem)
        Return newItem
    End Function

    Public ReadOnly Property Query() As V_ItemLiteQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing happens first, so a failed service call leaves the list empty while the
        ' exception propagates.
        ClearItems()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtos As dtoV_ItemLite() = Nothing
        Try
            dtos = ws.GetV_ItemLites(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        Dim dto As dtoV_ItemLite
        For Each dto In dtos
            NewV_ItemLite(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Function CountDataUsingQuery() As Integer
        Dim rowCount As Integer
        ' Using disposes the client at the end of the block, including when the count call throws;
        ' the list itself is not touched.
        Using ws As PosBeServiceClient = m_DataManager.DataService
            rowCount = ws.CountV_ItemLites(Query.DataQuery, m_DataManager.UserAuth)
        End Using
        Return rowCount
    End Function

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        ClearItems()
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dto As dtoV_ItemLite = Nothing
        Try
            ' The decimal Id is passed unconverted, and a single DTO comes back, so after this
            ' call the list holds exactly one item.
            dto = ws.GetV_ItemLiteWithDetails(Id, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        NewV_ItemLite(False).LoadDataFromDto(dto)
    End Sub

    Public Overrides Sub Update()
        Dim dtosS As List(Of dtoV_ItemLite) = New List(Of dtoV_ItemLite)()
        ' Only items with HasChanges or IsInserted are sent, together with every entry in
        ' DeletedItems.
        dtosS.AddRange((From s As V_ItemLite In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtosS.AddRange((From dBo As V_ItemLite In DeletedItems Select dBo.GetDto()))
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim returnedDtos As PosCommon.dtoV_ItemLite() = Nothing
        Try
            returnedDtos = ws.UpdateV_ItemLites(dtosS.ToArray(), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
        MergeDtos(returnedDtos)
    End Sub

    Public Sub MergeDtos(dtoList As dtoV_ItemLite())
        Dim dto As dtoV_ItemLite
        For Each dto In dtoList
            With dto
                ' Deleted DTOs just clear their entry in DeletedItems; the rest update the live
                ' item with the same GUID or add a new one.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_ItemLite
        Dim matches = (From s As V_ItemLite In Me Where s.DtoGUID = g Select s)

        Dim Result As V_ItemLite = Nothing
        ' The query is not Nothing. Duplicate GUIDs resolve to the first in list order, and a miss
        ' appends a new item, so a merge can lengthen the list.
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            Result = matches(0)
        Else
            Result = NewV_ItemLite(False)
        End If
        Return Result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        Dim i As Integer
        ' Scans backwards and stops after one removal, so only the last entry with that GUID goes.
        For i = (DeletedItems.Count - 1) To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_ItemLiteCollection
        ' The clone shares the DataManager but gets a new query helper and the default
        ' OrderbyField. Items are added with Add, not created through NewV_ItemLite.
        Dim newCollection As V_ItemLiteCollection = New V_ItemLiteCollection(m_DataManager)
        Dim V_ItemLite As V_ItemLite
        For Each V_ItemLite In Me
            newCollection.Add(V_ItemLite.GetClone())
        Next
        Return newCollection
    End Function

End Class
