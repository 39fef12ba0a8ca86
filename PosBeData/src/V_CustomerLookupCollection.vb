' Keeps a bindable list of customer lookup rows in step with a data service reached through a
' DataManager. The load methods clear the list and rebuild it from the DTOs the service returns.
' Update sends changed, inserted and deleted rows back to the service. MergeDtos then folds the
' returned DTOs into the list by matching their GUIDs. Each call uses the DataManager's
' EmitterDataService when one is set, and otherwise opens a DataService proxy and closes it
' afterwards.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_CustomerLookupCollection
    Inherits BindingListView(Of V_CustomerLookup)

    ''' <summary>
    ''' One helper per collection, created with it; LoadDataUsingQuery sends its DataQuery to the
    ''' service.
    ''' </summary>
    Private m_QueryHelper As New V_CustomerLookupQueryHelper
    Public ReadOnly Property Query As V_CustomerLookupQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Private m_OrderByField As String = ""
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used, yet every load and update call
    ''' reads it.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items added through the binding list's AddNew path get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerLookup()
    End Function

    Public Function NewV_CustomerLookup() As V_CustomerLookup
        Return NewV_CustomerLookup(True)
    End Function
    ''' <summary>
    ''' ParentList is set before Add. With LoadDefaults False, the item gets no GUID or defaults
    ''' because LoadDataFromDto is expected to fill it. A fresh GUID on new rows lets Update's
    ''' MergeDtos find the same item when the service echoes its DTO back.
    ''' </summary>
    Public Function NewV_CustomerLookup(LoadDefaults As Boolean) As V_CustomerLookup
        Dim newItem As New V_CustomerLookup
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Add(newItem)
        Return newItem
    End Function

    Public Sub LoadDataUsingQuery()
        MyBase.ClearItems()

        Dim dtoData As dtoV_CustomerLookup = Nothing
        Dim dtoDataList As dtoV_CustomerLookup()
        If Me.m_DataManager.EmitterDataService IsNot Nothing Then
            dtoDataList = Me.m_DataManager.EmitterDataService.GetV_CustomerLookups(Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            ' Finally closes the proxy even when the service call throws, and the exception still
            ' propagates.
            Try
                dtoDataList = svc.GetV_CustomerLookups(Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' Each DTO becomes a new appended item, so the list ends in the order the service
        ' returned.
        For Each dtoData In dtoDataList
            NewV_CustomerLookup(False).LoadDataFromDto(dtoData)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        MyBase.ClearItems()

        Dim dtoData As dtoV_CustomerLookup = Nothing
        Dim dtoDataList As dtoV_CustomerLookup()
        If Me.m_DataManager.EmitterDataService IsNot Nothing Then
            dtoDataList = Me.m_DataManager.EmitterDataService.GetV_CustomerLookupWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoDataList = svc.GetV_CustomerLookupWithDetails(Id, Me.m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each dtoData In dtoDataList
            NewV_CustomerLookup(False).LoadDataFromDto(dtoData)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_CustomerLookup)
        ' Unchanged rows are not sent. Rows removed from the list go through DeletedItems, so the
        ' service gets all three kinds in one array.
        dtoList.AddRange(From s In Me Where (s.HasChanges = True Or s.IsInserted = True) Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim dtoDataList As dtoV_CustomerLookup()
        If Me.m_DataManager.EmitterDataService IsNot Nothing Then
            dtoDataList = Me.m_DataManager.EmitterDataService.UpdateV_CustomerLookups(dtoList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoDataList = svc.UpdateV_CustomerLookups(dtoList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        MergeDtos(dtoDataList)
    End Sub

    ''' <summary>
    ''' For example, if Update sent a changed row with GUID A and a deleted row with GUID B, the
    ''' returned DTO for A reloads the existing item A in place. The DTO for B, flagged IsDeleted,
    ''' drops B from DeletedItems so it is not sent again.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoV_CustomerLookup())
        For Each dto In dtoList
            Select Case True
                Case dto.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Only the first item with that GUID is used. If no item has it, a new item without defaults
    ''' is appended, so an unknown GUID grows the list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_CustomerLookup
        Dim crntItem As V_CustomerLookup = Nothing
        Dim crntList = From s In Me Where s.DtoGUID = g Select s
        If crntList IsNot Nothing AndAlso crntList.Count > 0 Then
            crntItem = crntList.ElementAt(0)
        Else
            crntItem = NewV_CustomerLookup(False)
        End If
        Return crntItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and stops after the first match, so at most one entry is removed per
        ' call.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clone shares this collection's DataManager and holds clones of the current items only.
    ''' Its query helper is new, its order field is empty and it has no deleted items.
    ''' </summary>
    Public Function GetClone() As V_CustomerLookupCollection
        Dim result As New V_CustomerLookupCollection(m_DataManager)
        For Each itm In Me
            result.Add(itm.GetClone())
        Next
        Return result
    End Function
End Class
