' Holds a promotion's items as a bindable list and exchanges them with a backend service as DTOs.
' Each load clears the list and fetches DTOs through the DataManager's emitter service if it has
' one, otherwise through a service client that is closed afterwards, then wraps each DTO in a new
' item. Update sends all pending changes in one batch, and MergeDtos folds the reply back in by
' GUID. The DataManager comes from the constructor or, failing that, from the parent promo's list.
Option Strict On
Imports GalriVik
Imports PosCommon
imports System.Linq
Imports System.Web.Services.Protocols

Public Class PromoItemCollection
    Inherits BindingListView(Of PromoItem)

    Private m_QueryHelper As New PromoItemQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentPromo As Promo

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(parentO As Promo)
        Me.m_ParentPromo = parentO
    End Sub
    Public Sub New()

    End Sub


    ''' <summary>
    ''' With neither a DataManager nor a parent promo set, as after the parameterless constructor,
    ''' this Get dereferences Nothing and throws.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            If (m_DataManager Is Nothing) Then
                Return m_ParentPromo.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property


    Protected Overrides Function AddNewCore() As Object
        Return NewPromoItem()
    End Function

    Public Function NewPromoItem() As PromoItem

        Return NewPromoItem(True)
    End Function
    ''' <summary>
    ''' Passing False skips the fresh GUID and the defaults, since the load and merge paths fill the
    ''' item with LoadDataFromDto right after; the item is appended either way.
    ''' </summary>
    Public Function NewPromoItem(LoadDefaults As Boolean) As PromoItem

        Dim dbO As New PromoItem()
        dbO.ParentList = Me
        If (LoadDefaults) Then
            dbO.DtoGUID = System.Guid.NewGuid
            dbO.LoadDefaults()
        End If
        Me.Add(dbO)
        Return dbO
    End Function

    Public ReadOnly Property Query As PromoItemQueryHelper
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

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList() As dtoPromoItem
        Dim ds As PosBeServiceClient = Nothing

        Dim eds As EmitterDataService = DataManager.EmitterDataService

        If (eds IsNot Nothing) Then
            dtoList = eds.GetPromoItems(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            ds = DataManager.DataService
            ' The Finally closes the client even when the call throws; the exception still
            ' propagates and leaves the list cleared.
            Try
                dtoList = ds.GetPromoItems(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto In dtoList
            NewPromoItem(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList() As dtoPromoItem
        Dim ds As PosBeServiceClient = Nothing

        Dim eds As EmitterDataService = DataManager.EmitterDataService

        If (eds IsNot Nothing) Then
            dtoList = eds.GetPromoItemWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            ds = DataManager.DataService
            Try
                ' Only the client call narrows Id to Int32. Convert.ToInt32 rounds half to even,
                ' so 7.5 becomes 8 and 6.5 becomes 6, and values outside the Int32 range throw
                ' OverflowException.
                dtoList = ds.GetPromoItemWithDetails(Convert.ToInt32(Id), DataManager.UserAuth)
            Finally
                ds.Close()
            End Try

        End If

        For Each dto In dtoList
            NewPromoItem(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoPromoItem)
        ' The batch holds every live item that is changed or new, followed by the DTOs of items
        ' held in DeletedItems.
        dtoList.AddRange(From dBo In Me Where dBo.HasChanges Or dBo.IsInserted Select dBo.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)


        Dim ds As PosBeServiceClient = Nothing
        Dim retList() As dtoPromoItem
        Dim eds As EmitterDataService = DataManager.EmitterDataService

        If (eds IsNot Nothing) Then
            retList = eds.UpdatePromoItems(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            ds = DataManager.DataService
            Try
                retList = ds.UpdatePromoItems(dtoList.ToArray, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        MergeDtos(retList)

    End Sub
    ''' <summary>
    ''' A returned DTO marked deleted only drops its entry from DeletedItems. Any other DTO reloads
    ''' the live item with its GUID, or a new appended item if none matches. For example, sending
    ''' edited g1 and deleted g2 reloads g1 in place and drops g2.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As dtoPromoItem)
        For Each dto In dtoList
            Dim chkDto As dtoPromoItem = dto
            If (chkDto.IsDeleted) Then
                RemoveDeletedItemFromCollectionByGUID(chkDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(chkDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub


    ''' <summary>
    ''' When several items share the GUID, the first one in list order is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As PromoItem
        Dim retO As PromoItem = Nothing

        Dim mList = From s As PromoItem In Me Where s.DtoGUID = g Select s

        If (mList IsNot Nothing AndAlso mList.Count > 0) Then
            retO = mList(0)
        Else
            retO = NewPromoItem(False)
        End If

        Return retO
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Stops at the first hit from the end, so at most one entry is removed.
        For ctr = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim nO = Me.DeletedItems(ctr)
            If (nO.DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(ctr)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As PromoItemCollection
        ' Only the explicit DataManager field is copied, not the parent promo link. Member clones
        ' are added with Add, bypassing NewPromoItem.
        Dim newList As New PromoItemCollection(m_DataManager)
        For Each oBj In Me
            newList.Add(oBj.GetClone)
        Next
        Return newList
    End Function
End Class
