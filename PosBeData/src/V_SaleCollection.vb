' Keeps V_Sale objects in a bindable list and exchanges them with the backend as dtoV_Sale arrays.
' The load methods clear the list and then rebuild it from the dtos the service returns. Update
' sends the changed, inserted and deleted items and merges the reply by DtoGUID.
' LoadDataUsingQuery and Update use DataManager.EmitterDataService when it is present, and
' otherwise a closed-after-use PosBeServiceClient. LoadDataDBNameWithDetails always goes through
' the client.
Imports GalriVik
Imports PosBeData.PosCommon
Imports System.ServiceModel

Public Class V_SaleCollection
    Inherits BindingListView(Of V_Sale)

    ''' <summary>
    ''' LoadDataUsingQuery sends this helper's DataQuery.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_SaleQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' New rows from the binding list get a fresh GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Sale()
    End Function

    Public Function NewV_Sale() As V_Sale
        Return NewV_Sale(True)
    End Function

    ''' <summary>
    ''' With False, the caller must supply the GUID, normally through LoadDataFromDto. The item is
    ''' linked to this list through ParentList and appended in every case.
    ''' </summary>
    Public Function NewV_Sale(ByVal LoadDefaults As Boolean) As V_Sale
        Dim a_V_Sale As New V_Sale()

        a_V_Sale.ParentList = Me

        If LoadDefaults Then
            a_V_Sale.DtoGUID = Guid.NewGuid
            a_V_Sale.LoadDefaults()
        End If

        Add(a_V_Sale)

        Return a_V_Sale
    End Function

    Public ReadOnly Property Query As PosCommon.V_SaleQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ' The list is emptied first, so results replace the earlier contents.
        ClearItems()

        Dim aV_SaleList() As PosCommon.dtoV_Sale

        If m_DataManager.EmitterDataService IsNot Nothing Then
            ' ToArray makes the emitter result the same array type that the client branch returns.
            aV_SaleList = m_DataManager.EmitterDataService.GetV_Sales(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                aV_SaleList = s.GetV_Sales(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' The client is released even if GetV_Sales throws.
                s.Close()
            End Try
        End If

        For Each t As PosCommon.dtoV_Sale In aV_SaleList
            NewV_Sale(False).LoadDataFromDto(t)
        Next
    End Sub


    ''' <summary>
    ''' Requests the sale with details for one Id from the database named by DBName. This always
    ''' goes through the service client, even when an emitter service is set.
    ''' </summary>
    Public Sub LoadDataDBNameWithDetails(ByVal Id As Decimal, DBName As String)
        ClearItems()

        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim aV_SaleList() As PosCommon.dtoV_Sale = Nothing
        Try
            aV_SaleList = s.GetV_SaleWithDetails(Id, DBName, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try

        ' An exception from the call escapes before this loop, which leaves the list cleared.
        For Each t As PosCommon.dtoV_Sale In aV_SaleList
            NewV_Sale(False).LoadDataFromDto(t)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_Sale)

        ' Unchanged sales are skipped. For example, one edited sale and one new sale give two
        ' dtos, before any deletions are added.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        ' Deleted sales are sent as dtos so the service can remove them.
        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto))

        'un solo cliente transazionale (quello corrente)
        Dim aV_SaleList() As PosCommon.dtoV_Sale

        If m_DataManager.EmitterDataService IsNot Nothing Then
            aV_SaleList = m_DataManager.EmitterDataService.UpdateV_Sales(dtoList.ToArray(), m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                aV_SaleList = s.UpdateV_Sales(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        ' The returned dtos update or extend the current items instead of reloading the list.
        MergeDtos(aV_SaleList)
    End Sub

    ''' <summary>
    ''' A deleted dto clears its pending entry in DeletedItems. Any other dto is loaded into the
    ''' item with the same GUID, or into a newly appended item.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Sale)
        For Each dto As PosCommon.dtoV_Sale In dtoList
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
    ''' Linear match on DtoGUID that takes the first hit. A miss appends an item without defaults,
    ''' so the result is never Nothing.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Sale
        Dim aBo As V_Sale = Nothing

        Dim result = (From s In Me Where s.DtoGUID = g Select s)

        If result IsNot Nothing AndAlso result.Count > 0 Then
            aBo = result(0)
        Else
            aBo = NewV_Sale(False)
        End If

        Return aBo
    End Function

    ''' <summary>
    ''' Searches from the end and removes only the first matching entry.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Builds a new collection on the same DataManager from each item's GetClone; Query and
    ''' OrderbyField are not carried over.
    ''' </summary>
    Public Function GetClone() As V_SaleCollection
        Dim tmpCollection As New V_SaleCollection(m_DataManager)

        For Each bo As V_Sale In Me
            tmpCollection.Add(bo.GetClone)
        Next

        Return tmpCollection
    End Function
End Class
