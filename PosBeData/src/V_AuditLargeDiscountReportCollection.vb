' Binds a list of V_AuditLargeDiscountReport items and moves them to and from a remote service
' through the DataManager. LoadDataUsingQuery replaces the contents with one item per DTO that
' matches the query helper's DataQuery. Update collects the DTOs of changed, inserted and deleted
' items, sends them in one call, then MergeDtos matches each returned DTO to an item by DtoGUID.
' EmitterDataService is used when set; otherwise DataService is called and then closed.
Imports GalriVik
Imports Emitter

Public Class V_AuditLargeDiscountReportCollection
    Inherits BindingListView(Of V_AuditLargeDiscountReport)

    Private m_QueryHelper As New PosCommon.V_AuditLargeDiscountReportQueryHelper
    Private m_OrderByField As String = ""

#Region " manager collection "

    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Without a DataManager, loading or updating fails with NullReferenceException.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
#End Region

#Region " Create New Collection Item "

    ''' <summary>
    ''' Add-new from a bound control routes here and yields an item with a new DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_AuditLargeDiscountReport()
    End Function

    Public Function NewV_AuditLargeDiscountReport() As V_AuditLargeDiscountReport
        Return Me.NewV_AuditLargeDiscountReport(True)
    End Function

    ''' <summary>
    ''' Pass False when the item will be filled from a DTO; True assigns a new DtoGUID and runs
    ''' LoadDefaults.
    ''' </summary>
    Public Function NewV_AuditLargeDiscountReport(ByVal LoadDefaults As Boolean) As V_AuditLargeDiscountReport
        Dim obj As New V_AuditLargeDiscountReport
        obj.ParentList = Me
        If LoadDefaults = True Then
            obj.DtoGUID = System.Guid.NewGuid
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function
#End Region

#Region " Query and sort properties "

    Public ReadOnly Property Query() As PosCommon.V_AuditLargeDiscountReportQueryHelper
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

#End Region

#Region " Load Methods "

    Public Sub LoadDataUsingQuery()
        ' Runs before the fetch, so an exception from the service leaves the list empty.
        Me.ClearItems()
        Dim data() As PosCommon.dtoV_AuditLargeDiscountReport

        If m_DataManager.EmitterDataService IsNot Nothing Then
            data = m_DataManager.EmitterDataService.GetV_AuditLargeDiscountReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    data = .GetV_AuditLargeDiscountReports(Me.Query.DataQuery, m_DataManager.UserAuth)

                Finally
                    ' Runs whether or not the call succeeds, and the exception is not swallowed.
                    .Close()
                End Try
            End With
        End If

        For Each dto As PosCommon.dtoV_AuditLargeDiscountReport In data
            Me.NewV_AuditLargeDiscountReport(False).LoadDataFromDto(dto)
        Next
    End Sub


#End Region

#Region " Update methods "

    Public Overrides Sub Update()

        Dim list As New List(Of PosCommon.dtoV_AuditLargeDiscountReport)
        ' Items that are neither changed nor inserted are skipped; with nothing pending an empty
        ' array is still sent.
        list.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        list.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim result() As PosCommon.dtoV_AuditLargeDiscountReport
        If m_DataManager.EmitterDataService IsNot Nothing Then
            result = m_DataManager.EmitterDataService.UpdateV_AuditLargeDiscountReports(list.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    result = .UpdateV_AuditLargeDiscountReports(list.ToArray, m_DataManager.UserAuth)

                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(result)
    End Sub

    ''' <summary>
    ''' A DTO flagged deleted removes its match from DeletedItems; others refresh the matching item,
    ''' or a newly appended one when no DtoGUID matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_AuditLargeDiscountReport)

        For Each dto As PosCommon.dtoV_AuditLargeDiscountReport In dtoList
            With dto
                If .IsDeleted = True Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' First match by DtoGUID wins; with no match a defaults-free item is appended and returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_AuditLargeDiscountReport
        Dim result As V_AuditLargeDiscountReport = Nothing
        Dim q = From s In Me Where s.DtoGUID = g

        Dim c = From s In q
        If c IsNot Nothing AndAlso c.Count > 0 Then
            result = c(0)
        Else
            result = Me.NewV_AuditLargeDiscountReport(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards and stops after one removal, so only the last entry with that GUID goes.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Items are cloned one by one into a collection sharing m_DataManager; the query helper is
    ''' new, OrderbyField is empty and DeletedItems is not copied.
    ''' </summary>
    Public Function GetClone() As V_AuditLargeDiscountReportCollection
        Dim result As New V_AuditLargeDiscountReportCollection(m_DataManager)
        For Each existingItem As V_AuditLargeDiscountReport In Me
            result.Add(existingItem.GetClone)
        Next
        Return result
    End Function


End Class
