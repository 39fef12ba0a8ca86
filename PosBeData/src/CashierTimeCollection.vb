' Keeps an editable, bindable list of CashierTime items in step with a data source. Loads clear
' the list and rebuild it from DTOs fetched through the DataManager. The DataManager's
' EmitterDataService is used when one is set; otherwise its DataService is used and then closed.
' Update sends changed, inserted and deleted items as DTOs in a single batch and merges the
' returned DTOs back by DtoGUID, so items keep their identity across the round trip. Loads and
' updates read m_DataManager directly, so it must come from the DataManager constructor.
Imports GalriVik
Imports PosCommon
Imports Emitter

Public Class CashierTimeCollection
    Inherits BindingListView(Of CashierTime)
    Private m_QueryHelper As New CashierTimeQueryHelper
    Private m_OrderByField As String = ""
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
    ''' Rows added through data binding get a fresh DtoGUID and defaults by way of
    ''' NewCashierTime(True).
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewCashierTime()
    End Function

    Public Function NewCashierTime() As CashierTime
        Return NewCashierTime(True)
    End Function
    ''' <summary>
    ''' Every item is appended here with ParentList pointing back to this list. Passing False skips
    ''' the new GUID and defaults, as the load and merge paths do before filling the item from a
    ''' DTO.
    ''' </summary>
    Public Function NewCashierTime(LoadDefaults As Boolean) As CashierTime
        Dim O As New CashierTime
        O.ParentList = Me
        If LoadDefaults Then
            O.DtoGUID = Guid.NewGuid
            O.LoadDefaults()
        End If
        Me.Add(O)
        Return O
    End Function
    Public ReadOnly Property Query() As CashierTimeQueryHelper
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
        Me.ClearItems()
        Dim EmService As EmitterDataService = m_DataManager.EmitterDataService
        Dim objDtos As dtoCashierTime()
        If EmService IsNot Nothing Then
            objDtos = EmService.GetCashierTimes(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim WebServices = m_DataManager.DataService
            ' Finally closes the client even when the call throws, and the exception still reaches
            ' the caller.
            Try
                objDtos = WebServices.GetCashierTimes(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                WebServices.Close()
            End Try
        End If
        ' One new item per returned DTO, in the order the service gave them.
        For Each objDto As dtoCashierTime In objDtos
            Me.NewCashierTime(False).LoadDataFromDto(objDto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim EmService As EmitterDataService = m_DataManager.EmitterDataService
        Dim objDtos As dtoCashierTime()
        If EmService IsNot Nothing Then
            objDtos = EmService.GetCashierTimeWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim WebServices = m_DataManager.DataService
            Try
                objDtos = WebServices.GetCashierTimeWithDetails(Id, m_DataManager.UserAuth)
            Finally
                WebServices.Close()
            End Try
        End If
        For Each objDto As dtoCashierTime In objDtos
            Me.NewCashierTime(False).LoadDataFromDto(objDto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim objDtos As New List(Of dtoCashierTime)
        ' Edited and new items go first, then DeletedItems, so one call carries all pending work;
        ' two edited rows and one removed row make three DTOs.
        objDtos.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        objDtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim EmService As EmitterDataService = m_DataManager.EmitterDataService
        Dim UpdatedDtos As dtoCashierTime()
        If EmService IsNot Nothing Then
            UpdatedDtos = EmService.UpdateCashierTimes(objDtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim WebServices = m_DataManager.DataService
            Try
                UpdatedDtos = WebServices.UpdateCashierTimes(objDtos.ToArray, m_DataManager.UserAuth)
            Finally
                WebServices.Close()
            End Try
        End If
        MergeDtos(UpdatedDtos)
    End Sub

    Public Sub MergeDtos(dtoList As dtoCashierTime())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Takes the first item whose DtoGUID matches. With no match, a blank item without defaults is
    ''' appended, ready for the caller to load.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As CashierTime
        Dim result As CashierTime = Nothing
        Dim foundObjs = From s In Me Where s.DtoGUID = g Select s
        If foundObjs IsNot Nothing AndAlso foundObjs.Count > 0 Then
            result = foundObjs(0)
        Else
            result = Me.NewCashierTime(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first hit, so only the last matching entry in
        ' DeletedItems is removed; no match leaves the list unchanged.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As CashierTimeCollection
        Dim Result As New CashierTimeCollection(m_DataManager)

        For Each O As CashierTime In Me
            ' Clones are added with Add rather than NewCashierTime, so this loop sets no
            ' ParentList on them; the copy shares this DataManager.
            Result.Add(O.GetClone())
        Next
        Return Result
    End Function
End Class
