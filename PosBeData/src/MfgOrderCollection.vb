' Manages manufacturing orders as a bindable list backed by a data service. A load clears the list
' and asks for DTOs, from EmitterDataService if the DataManager offers one and otherwise from a
' DataService client closed in Finally. It then appends one item per DTO. Update collects
' inserted, edited and deleted orders into one DTO array, sends it, and merges the reply by
' DtoGUID. All service calls read m_DataManager, so the DataManager constructor must have been
' used.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon


Public Class MfgOrderCollection
    Inherits BindingListView(Of MfgOrder)

    Private m_QueryHelper As New MfgOrderQueryHelper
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


    ''' <summary>
    ''' Makes the base list's add-new path create orders with a fresh DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object

        Return NewMfgOrder()
    End Function

    Public Function NewMfgOrder() As MfgOrder
        Return NewMfgOrder(True)
    End Function

    ''' <summary>
    ''' Passing False leaves GUID and defaults to the DTO loaded next; passing True assigns a new
    ''' GUID so the order can be matched when the service echoes it back. Either way the order is
    ''' already in the list.
    ''' </summary>
    Public Function NewMfgOrder(ByVal LoadDefaults As Boolean) As MfgOrder
        Dim dBo As New MfgOrder
        dBo.ParentList = Me
        If LoadDefaults = True Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query As MfgOrderQueryHelper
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

    ''' <summary>
    ''' The list is emptied before the request, so a failed request leaves it empty; Query.DataQuery
    ''' must be set up beforehand.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList As dtoMfgOrder()
        Dim eSvc = m_DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoList = eSvc.GetMfgOrders(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim dSvc = m_DataManager.DataService
            Try
                dtoList = dSvc.GetMfgOrders(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Closing in Finally releases the DataService client whether or not GetMfgOrders
                ' throws.
                dSvc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewMfgOrder(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoMfgOrder()
        Dim eSvc = m_DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoList = eSvc.GetMfgOrderWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim dSvc = m_DataManager.DataService
            Try
                ' The Decimal id is rounded to Int32 with half-to-even rounding, e.g. 4.5 gives 4
                ' and 5.5 gives 6; out-of-range ids throw OverflowException.
                dtoList = dSvc.GetMfgOrderWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                dSvc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewMfgOrder(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoMfgOrder)
        ' For example, five orders with one edited and one new, plus one in DeletedItems, yield
        ' three DTOs.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim dtoArr As dtoMfgOrder()
        Dim eSvc As EmitterDataService = m_DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoArr = eSvc.UpdateMfgOrders(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim dSvc = m_DataManager.DataService
            Try
                dtoArr = dSvc.UpdateMfgOrders(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dSvc.Close()
            End Try
        End If
        MergeDtos(dtoArr)
    End Sub

    ''' <summary>
    ''' For each returned DTO: a deleted one removes its entry from DeletedItems, anything else is
    ''' loaded into the order with the same DtoGUID, or into a newly appended order when none
    ''' matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoMfgOrder())
        For Each dto As dtoMfgOrder In dtoList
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
    ''' If several orders share g the first is used; if none does, a new order without defaults is
    ''' appended for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As MfgOrder
        Dim mList As MfgOrder = Nothing
        Dim colView As IEnumerable(Of MfgOrder) = (From s In Me Where (s.DtoGUID = g) Select s)
        If (colView IsNot Nothing) AndAlso (colView.Count > 0) Then
            mList = colView.ElementAtOrDefault(0)
        Else
            mList = Me.NewMfgOrder(False)
        End If
        Return mList

    End Function

    ''' <summary>
    ''' Removes at most one entry, the highest-indexed one with that GUID.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        Dim i As Integer
        For i = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only current orders are cloned into the copy, which shares m_DataManager; DeletedItems stay
    ''' behind.
    ''' </summary>
    Public Function GetClone() As MfgOrderCollection
        Dim newColl As New MfgOrderCollection(m_DataManager)

        For Each child As MfgOrder In Me
            newColl.Add(child.GetClone)
        Next
        Return newColl
    End Function

End Class
