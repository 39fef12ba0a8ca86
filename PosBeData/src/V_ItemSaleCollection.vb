' Keeps a bindable list of V_ItemSale rows in step with a back end. It uses the DataManager's
' EmitterDataService when that is set, and otherwise a PosBeServiceClient that is closed after
' each call. Loads clear the list and append one row per returned DTO. Update sends changed,
' inserted and deleted rows as DTOs, then merges the reply back by DtoGUID, updating or appending
' rows and pruning DeletedItems.
Imports System
Imports GalriVik

Public Class V_ItemSaleCollection
    Inherits BindingListView(Of V_ItemSale)

    Private m_QueryHelper As PosCommon.V_ItemSaleQueryHelper = New PosCommon.V_ItemSaleQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_ItemSale
    End Function

    Public Function NewV_ItemSale() As V_ItemSale
        Return Me.NewV_ItemSale(True)
    End Function

    ''' <summary>
    ''' Load paths pass False, so the row gets no new GUID or defaults here and takes its values
    ''' from the LoadDataFromDto call that follows.
    ''' </summary>
    Public Function NewV_ItemSale(ByVal LoadDefaults As Boolean) As V_ItemSale
        Dim itm As V_ItemSale = New V_ItemSale
        itm.ParentList = Me
        If LoadDefaults Then
            itm.DtoGUID = Guid.NewGuid()
            itm.LoadDefaults()
        End If
        Me.Add(itm)
        Return itm
    End Function

    Public ReadOnly Property Query As PosCommon.V_ItemSaleQueryHelper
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

        ' Clearing comes before the fetch, so a failed service call leaves the list cleared rather
        ' than holding its earlier rows.
        Me.ClearItems()
        Dim posDS As PosCommon.dtoV_ItemSale()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService

        ' When the emitter service is absent, the client is closed in Finally even if the call
        ' throws.
        If eds IsNot Nothing Then
            posDS = eds.GetV_ItemSales(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                posDS = ds.GetV_ItemSales(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_ItemSale In posDS
            Me.NewV_ItemSale(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()
        Dim posDS As PosCommon.dtoV_ItemSale()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService

        If eds IsNot Nothing Then
            posDS = eds.GetV_ItemSaleWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                ' CInt rounds a fractional Id to even (2.5 becomes 2) and throws OverflowException
                ' outside Integer range; the emitter path passes the Decimal unchanged.
                posDS = ds.GetV_ItemSaleWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_ItemSale In posDS
            Me.NewV_ItemSale(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()

        Dim UpdateList As New List(Of PosCommon.dtoV_ItemSale)
        ' Nothing skips the service call when no row qualifies, so an empty array is still sent.
        UpdateList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted() Select s.GetDto)
        UpdateList.AddRange(From dBo In DeletedItems Select dBo.GetDto)

        Dim dtoList As PosCommon.dtoV_ItemSale()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService

        If eds IsNot Nothing Then
            dtoList = eds.UpdateV_ItemSales(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ds.UpdateV_ItemSales(UpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        MergeDtos(dtoList)

    End Sub

    ''' <summary>
    ''' A DTO flagged deleted removes its entry from DeletedItems; any other DTO reloads the row
    ''' with the same DtoGUID or appends one. If A was edited and B deleted, A's reply refreshes A
    ''' in place and B's reply drops B from DeletedItems.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_ItemSale())

        For Each dto As PosCommon.dtoV_ItemSale In dtoList
            Dim tDto = dto
            If tDto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(tDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(tDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_ItemSale

        Dim existingObject As V_ItemSale = Nothing
        ' The query is lazy and is evaluated by Count and again for the first element; with
        ' duplicate GUIDs the first row in list order wins.
        Dim ReturnValue As IEnumerable(Of V_ItemSale) = From s In Me Where s.DtoGUID = g Select s

        If ReturnValue IsNot Nothing AndAlso ReturnValue.Count > 0 Then
            existingObject = ReturnValue(0)
        Else
            existingObject = Me.NewV_ItemSale(False)
        End If

        Return existingObject
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        ' Because the loop walks backwards, only the last matching entry is removed; no match
        ' changes nothing.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_ItemSaleCollection
        Dim clone As V_ItemSaleCollection = New V_ItemSaleCollection(m_DataManager)
        For Each s As V_ItemSale In Me
            clone.Add(s.GetClone)
        Next
        Return clone
    End Function
End Class
