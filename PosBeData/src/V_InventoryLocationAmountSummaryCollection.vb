' A bindable list of V_InventoryLocationAmountSummary items that loads rows from, and saves
' changes to, a data service reached through a DataManager. LoadDataUsingQuery clears the list and
' refills it using the query held by the Query helper. Update sends changed, inserted and deleted
' items, and MergeDtos then reconciles the returned DTOs with the list by DtoGUID. Items are
' created through NewV_InventoryLocationAmountSummary, which sets ParentList and adds the item to
' this list. Loading and updating read m_DataManager directly, so it must be supplied through the
' constructor that takes one.
Imports PosCommon
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports GalriVik

Public Class V_InventoryLocationAmountSummaryCollection
    Inherits BindingListView(Of V_InventoryLocationAmountSummary)

#Region "New Methods"

    ''' <summary>
    ''' Stores the DataManager that supplies the service clients and user authorization for every
    ''' load and update.
    ''' </summary>
    Public Sub New(dm As DataManager)
        MyBase.New()

        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This sub is required when object is a top level parent used in SLPT type applications
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()
    End Sub

    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' The binding infrastructure calls this when a bound control adds a row, so the new item gets
    ''' a GUID and defaults and is already in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryLocationAmountSummary()
    End Function

    Public Function NewV_InventoryLocationAmountSummary() As V_InventoryLocationAmountSummary
        Return NewV_InventoryLocationAmountSummary(True)
    End Function


    ''' <summary>
    ''' Loading and merging pass False: no GUID is assigned and no defaults are loaded because the
    ''' item is filled straight away from a DTO that carries its own GUID.
    ''' </summary>
    Public Function NewV_InventoryLocationAmountSummary(LoadDefaults As Boolean) As V_InventoryLocationAmountSummary
        Dim neObj As New V_InventoryLocationAmountSummary
        neObj.ParentList = Me
        If LoadDefaults = True Then
            ' MergeDtos later uses this GUID to match the service's results back to this item.
            neObj.DtoGUID = System.Guid.NewGuid()
            neObj.LoadDefaults()
        End If
        Me.Add(neObj)
        Return neObj
    End Function

#End Region

#Region "Query Properties"

    Private m_QueryHelper As New V_InventoryLocationAmountSummaryQueryHelper

    Public ReadOnly Property Query As V_InventoryLocationAmountSummaryQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Private m_OrderByField As String = "" ' default field to sort by

    ''' <summary>
    '''     Use this property to set the fieldname for order by.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property
#End Region

#Region "Load Methods"

    ''' <summary>
    '''     Load data collection using query in the QueryHelper
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadDataUsingQuery()
        ' Because the list is cleared first, each call replaces its contents rather than appending
        ' to them.
        Me.ClearItems()
        Dim dtoList() As dtoV_InventoryLocationAmountSummary
        Dim lEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

        ' When the emitter service is present, it is used instead of the service client; only the
        ' client is closed afterwards.
        If Not IsNothing(lEmitterDataService) Then
            dtoList = lEmitterDataService.GetV_InventoryLocationAmountSummarys(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim lDataService As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = lDataService.GetV_InventoryLocationAmountSummarys(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Runs even if the call throws, so the client is closed on failure too.
                lDataService.Close()
            End Try
        End If
        For Each dto In dtoList
            Dim neObj As V_InventoryLocationAmountSummary = NewV_InventoryLocationAmountSummary(False)
            neObj.LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_InventoryLocationAmountSummary)
        ' Unchanged items are not sent. Or, unlike OrElse, evaluates both flags on every item.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        ' The base list keeps removed items in DeletedItems, and they are sent here so the service
        ' can delete them.
        dtoList.AddRange((From dBo In MyBase.DeletedItems Select dBo.GetDto))
        Dim lEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim resultDtos() As dtoV_InventoryLocationAmountSummary
        If Not IsNothing(lEmitterDataService) Then
            resultDtos = lEmitterDataService.UpdateV_InventoryLocationAmountSummarys(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim lDataService As PosBeServiceClient = m_DataManager.DataService
            Try
                resultDtos = lDataService.UpdateV_InventoryLocationAmountSummarys(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                lDataService.Close()
            End Try
        End If

        MergeDtos(resultDtos)
    End Sub

    Public Sub MergeDtos(dtoList() As dtoV_InventoryLocationAmountSummary)
        For Each dto In dtoList
            With dto
                ' A deleted DTO only drops the pending entry from DeletedItems, because that item
                ' already left the visible list when it was removed.
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' If no member has the GUID, a new item without defaults is appended, so a returned DTO never
    ''' goes unapplied.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryLocationAmountSummary
        Dim result As V_InventoryLocationAmountSummary = Nothing
        Dim members = (From s In Me Where s.DtoGUID = g Select s)
        If Not IsNothing(members) AndAlso members.Count > 0 Then
            result = members(0)
        Else
            result = Me.NewV_InventoryLocationAmountSummary(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' The loop walks backward so that RemoveAt cannot shift any index still to be visited.
        ' Only the first match is removed.
        For i = MyBase.DeletedItems.Count - 1 To 0 Step -1
            If MyBase.DeletedItems(i).DtoGUID = g Then
                MyBase.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


#End Region

    ''' <summary>
    ''' The clone shares this DataManager. Items are added with Add rather than through
    ''' NewV_InventoryLocationAmountSummary, so this method does not set ParentList on them.
    ''' </summary>
    Public Function GetClone() As V_InventoryLocationAmountSummaryCollection
        Dim newList As New V_InventoryLocationAmountSummaryCollection(m_DataManager)
        For Each obj As V_InventoryLocationAmountSummary In Me
            newList.Add(obj.GetClone)
        Next
        Return newList
    End Function

End Class
