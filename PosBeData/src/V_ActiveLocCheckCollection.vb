' Keeps a bindable list of V_ActiveLocCheck items in step with a remote data service reached
' through the DataManager. Loads clear the list, fetch DTOs by query or by Id, and wrap each DTO
' in a new item. Update sends changed, inserted and deleted items in one call and merges the
' returned DTOs back by DtoGUID. Every call uses EmitterDataService when it is set and otherwise
' uses DataService, which is closed afterwards.
Imports GalriVik
Imports Emitter

Public Class V_ActiveLocCheckCollection
    Inherits BindingListView(Of V_ActiveLocCheck)

    Private m_QueryHelper As New PosCommon.V_ActiveLocCheckQueryHelper
    Private m_OrderByField As String = ""

#Region " manager collection "

    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager Nothing, so the load and update methods would throw
    ''' NullReferenceException on a collection built this way.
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
    ''' Rows added through a bound control come here, so they get a fresh DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_ActiveLocCheck()
    End Function

    Public Function NewV_ActiveLocCheck() As V_ActiveLocCheck
        Return Me.NewV_ActiveLocCheck(True)
    End Function

    ''' <summary>
    ''' True gives a brand-new item its own DtoGUID and defaults; loaders pass False and fill the
    ''' item from a DTO straight after.
    ''' </summary>
    Public Function NewV_ActiveLocCheck(ByVal LoadDefaults As Boolean) As V_ActiveLocCheck
        Dim obj As New V_ActiveLocCheck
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

    Public ReadOnly Property Query() As PosCommon.V_ActiveLocCheckQueryHelper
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
        ' Clearing happens first, so a failed fetch leaves the list empty instead of holding old
        ' rows.
        Me.ClearItems()
        Dim data() As PosCommon.dtoV_ActiveLocCheck

        If m_DataManager.EmitterDataService IsNot Nothing Then
            data = m_DataManager.EmitterDataService.GetV_ActiveLocChecks(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    data = .GetV_ActiveLocChecks(Me.Query.DataQuery, m_DataManager.UserAuth)

                Finally
                    ' Finally closes the service even when the call throws; the exception still
                    ' propagates and no items are added.
                    .Close()
                End Try
            End With
        End If

        For Each dto As PosCommon.dtoV_ActiveLocCheck In data
            Me.NewV_ActiveLocCheck(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' Follows the same path as LoadDataUsingQuery but keys on Id. The DataService branch uses
    ''' CInt, which rounds half to even (2.5 becomes 2, 3.5 becomes 4) and throws OverflowException
    ''' outside the Integer range, while the emitter branch passes the Decimal unchanged.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim data() As PosCommon.dtoV_ActiveLocCheck

        If m_DataManager.EmitterDataService IsNot Nothing Then
            data = m_DataManager.EmitterDataService.GetV_ActiveLocCheckWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    data = .GetV_ActiveLocCheckWithDetails(CInt(Id), m_DataManager.UserAuth)

                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As PosCommon.dtoV_ActiveLocCheck In data
            Me.NewV_ActiveLocCheck(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region

#Region " Update methods "

    Public Overrides Sub Update()

        Dim list As New List(Of PosCommon.dtoV_ActiveLocCheck)
        list.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        list.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim result() As PosCommon.dtoV_ActiveLocCheck
        If m_DataManager.EmitterDataService IsNot Nothing Then
            result = m_DataManager.EmitterDataService.UpdateV_ActiveLocChecks(list.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    result = .UpdateV_ActiveLocChecks(list.ToArray, m_DataManager.UserAuth)

                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(result)
    End Sub

    ''' <summary>
    ''' A deleted DTO only drops its entry from DeletedItems; any other DTO loads into the item with
    ''' the same DtoGUID, or into a new item appended when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_ActiveLocCheck)

        For Each dto As PosCommon.dtoV_ActiveLocCheck In dtoList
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
    ''' Returns the first item with DtoGUID g, or appends a new item without defaults, so the caller
    ''' always gets a list member.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ActiveLocCheck
        Dim result As V_ActiveLocCheck = Nothing
        Dim q = From s In Me Where s.DtoGUID = g

        Dim c = From s In q
        If c IsNot Nothing AndAlso c.Count > 0 Then
            result = c(0)
        Else
            result = Me.NewV_ActiveLocCheck(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and removes only the last matching entry; earlier duplicates stay.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' The copy shares m_DataManager but gets a new query helper and an empty OrderbyField, and
    ''' DeletedItems are not copied; Add does not set ParentList on the cloned items here.
    ''' </summary>
    Public Function GetClone() As V_ActiveLocCheckCollection
        Dim result As New V_ActiveLocCheckCollection(m_DataManager)
        For Each existingItem As V_ActiveLocCheck In Me
            result.Add(existingItem.GetClone)
        Next
        Return result
    End Function


End Class
