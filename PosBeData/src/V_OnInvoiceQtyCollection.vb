' Keeps a bindable list of V_OnInvoiceQty objects in step with the PosBe data service.
' LoadDataUsingQuery fills the list from the query helper's criteria. Edits and removals build up
' on the items and in DeletedItems. Update sends them back in one call and merges the reply by
' DtoGUID. Loading and saving both need the DataManager given to the first constructor.
Option Explicit On
Imports GalriVik
Imports System
Public Class V_OnInvoiceQtyCollection
    Inherits BindingListView(Of V_OnInvoiceQty)
    ''' <summary>
    ''' Holds the filter criteria; LoadDataUsingQuery sends its DataQuery to the service, so set
    ''' criteria here before loading.
    ''' </summary>
    Dim m_QueryHelper As New PosCommon.V_OnInvoiceQtyQueryHelper
    Dim m_OrderByField As String = ""
    Dim m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Reached when a bound grid or BindingSource adds a row, so user-added rows get a fresh GUID
    ''' and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_OnInvoiceQty()
    End Function

    Public Function NewV_OnInvoiceQty() As V_OnInvoiceQty
        Return Me.NewV_OnInvoiceQty(True)
    End Function


    ''' <summary>
    ''' With LoadDefaults False, no GUID or defaults are set, because callers fill the item from a
    ''' DTO right after. In both cases the item is linked back to this list through ParentList
    ''' before it is added.
    ''' </summary>
    Public Function NewV_OnInvoiceQty(ByVal LoadDefaults As Boolean) As V_OnInvoiceQty
        Dim obj As New V_OnInvoiceQty

        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = Guid.NewGuid
            obj.LoadDefaults()
        End If
            Add(obj)
        Return obj

    End Function

    Public ReadOnly Property Query() As PosCommon.V_OnInvoiceQtyQueryHelper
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
        ' Clears first so that a reload replaces the list rather than appending to it.
        ClearItems()
        Dim svc = m_DataManager.DataService

        Dim result As PosCommon.dtoV_OnInvoiceQty() = Nothing
        Try
            result = svc.GetV_OnInvoiceQtys(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        For Each obj As PosCommon.dtoV_OnInvoiceQty In result
            Me.NewV_OnInvoiceQty(False).LoadDataFromDto(obj)
        Next obj
    End Sub



   
    Public Overrides Sub Update()
        Dim listToSave As New List(Of PosCommon.dtoV_OnInvoiceQty)
        ' Sends only changed or newly inserted items plus the DTOs of removed ones, so one call
        ' carries the whole batch; for example, two edits and one removal give a three-element
        ' array.
        listToSave.AddRange(From s As V_OnInvoiceQty In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        listToSave.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim svc = m_DataManager.DataService
        Dim result As PosCommon.dtoV_OnInvoiceQty() = Nothing
        Try
            result = svc.UpdateV_OnInvoiceQtys(listToSave.ToArray, m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try
            MergeDtos(result)
       
    End Sub

    ''' <summary>
    ''' Applies the server's reply: a DTO flagged deleted drops its entry from DeletedItems, and any
    ''' other DTO refreshes the item with the same DtoGUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_OnInvoiceQty)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID()).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_OnInvoiceQty

        Dim resultSet As IEnumerable(Of V_OnInvoiceQty) = (From s In Me _
                                   Where s.DtoGUID = g _
                                   Select s)
        Dim obj As V_OnInvoiceQty = Nothing
        ' The first match wins; a GUID with no match produces a new item without defaults, which
        ' MergeDtos then fills from the DTO.
        If resultSet IsNot Nothing AndAlso resultSet.Count > 0 Then
           
            obj = resultSet(0)
        Else
            obj = Me.NewV_OnInvoiceQty(False)
        End If
      
        Return obj
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backward so RemoveAt does not shift entries still to be checked, and stops at the
        ' first match, so only one entry per GUID is removed.
        For i As Int32 = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The new collection shares this DataManager and gets each item's own GetClone; the query
    ''' criteria, order field and deleted items are not copied.
    ''' </summary>
    Public Function GetClone() As V_OnInvoiceQtyCollection
        Dim newList As New V_OnInvoiceQtyCollection(m_DataManager)
        For Each obj As V_OnInvoiceQty In Me
            newList.Add(obj.GetClone)
        Next obj
        Return newList
    End Function

End Class
