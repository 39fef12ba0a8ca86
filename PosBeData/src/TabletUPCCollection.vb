' Keeps an in-memory, bindable list of TabletUPC items in step with a back-end service. Loading
' clears the list and refills it with one item per DTO returned either by the DataManager's
' EmitterDataService, when one is set, or by a PosBeServiceClient that is closed after the call.
' Update sends inserted, changed and deleted items as DTOs, then passes the returned DTOs to
' MergeDtos, which matches them back to list members by DtoGUID. Items built by the factory point
' back to this collection through ParentList.
Imports PosCommon
Imports GalriVik
Imports System.ServiceModel
Imports StoreLiveWebXchange

Public Class TabletUPCCollection
    Inherits bindinglistView(Of TabletUPC)

#Region "Declarations"
    Private m_QueryHelper As New TabletUPCQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#End Region

#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves DataManager Nothing. LoadDataUsingQuery, LoadDataWithDetails and Update all
    ''' dereference it, so they throw on a collection built this way.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items added through the binding list's AddNew, such as a new grid row, come through here and
    ''' so get a fresh DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTabletUPC()
    End Function

    Public Function NewTabletUPC() As TabletUPC
        Return NewTabletUPC(True)
    End Function

    Public Function NewTabletUPC(ByVal LoadDefaults As Boolean) As TabletUPC
        Dim newobj As New TabletUPC
        newobj.ParentList = Me
        If LoadDefaults Then
            newobj.DtoGUID = System.Guid.NewGuid
            newobj.LoadDefaults()
        End If
        Me.Add(newobj)
        Return newobj
    End Function

    Public ReadOnly Property Query() As TabletUPCQueryHelper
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

#Region "Data Access"

    Public Sub LoadDataUsingQuery()
        ' Events stay off during the reload, so clearing and adding rows raises no notice per row.
        ' The Finally turns them back on and calls ResetBindings so bound views refresh once, even
        ' if the service call throws and leaves the list empty or partly filled.
        RaiseListChangedEvents = False
        Try
            ClearItems()

            Dim dataList() As dtoTabletUPC
            If (Me.DataManager.EmitterDataService IsNot Nothing) Then
                dataList = Me.DataManager.EmitterDataService.GetTabletUPCs(Query.DataQuery, Me.DataManager.UserAuth).ToArray
            Else
                Dim svc As PosBeServiceClient = Me.DataManager.DataService
                Try
                    dataList = DirectCast(svc, PosBeServiceClient).GetTabletUPCs(Query.DataQuery, Me.DataManager.UserAuth)
                Finally
                    DirectCast(svc, PosBeServiceClient).Close()
                End Try
            End If

            For Each dto As dtoTabletUPC In dataList
                NewTabletUPC(False).LoadDataFromDto(dto)
            Next
        Finally
            RaiseListChangedEvents = True
            ResetBindings()
        End Try
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        RaiseListChangedEvents = False
        Try
            ClearItems()
            Dim dataList() As dtoTabletUPC

            If (Me.DataManager.EmitterDataService IsNot Nothing) Then
                dataList = Me.DataManager.EmitterDataService.GetTabletUPCWithDetails(Id, Me.DataManager.UserAuth).ToArray
            Else
                Dim svc As PosBeServiceClient = Me.DataManager.DataService
                Try
                    ' Only this path narrows Id. Convert.ToInt32 rounds half to even, so 12.5
                    ' becomes 12 and 13.5 becomes 14, and a value outside the Int32 range throws
                    ' OverflowException.
                    dataList = DirectCast(svc, PosBeServiceClient).GetTabletUPCWithDetails(Convert.ToInt32(Id), Me.DataManager.UserAuth)
                Finally
                    DirectCast(svc, PosBeServiceClient).Close()
                End Try
            End If

            For Each dto As dtoTabletUPC In dataList
                NewTabletUPC(False).LoadDataFromDto(dto)
            Next
        Finally
            RaiseListChangedEvents = True
            ResetBindings()
        End Try

    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoTabletUPC)
        ' Or evaluates both flags, and an item that is both inserted and changed is still sent
        ' only once. Items with neither flag set are not sent at all.
        dtoList.AddRange(Me.Where(Function(s) s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim mergeList() As dtoTabletUPC
        If (Me.DataManager.EmitterDataService IsNot Nothing) Then
            mergeList = Me.DataManager.EmitterDataService.UpdateTabletUPCs(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = Me.DataManager.DataService
            Try
                mergeList = DirectCast(svc, PosBeServiceClient).UpdateTabletUPCs(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                DirectCast(svc, PosBeServiceClient).Close()
            End Try
        End If

        MergeDtos(mergeList)
    End Sub

    ''' <summary>
    ''' A DTO flagged IsDeleted only drops the matching DeletedItems entry. Any other DTO overwrites
    ''' the list member with the same DtoGUID or, if there is none, a new member appended to the
    ''' end.
    ''' </summary>
    Public Overloads Sub MergeDtos(ByVal dtoList() As dtoTabletUPC)
        For Each dto As dtoTabletUPC In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletUPC
        Dim rv As TabletUPC = Nothing
        Dim matchList As IEnumerable(Of TabletUPC) = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)

        If (matchList IsNot Nothing) AndAlso (matchList.Count > 0) Then
            rv = matchList(0)
        Else
            rv = Me.NewTabletUPC(False)
        End If
        Return rv
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Scans from the end and stops at the first hit, so when two entries share a GUID only the
        ' later one is removed. With no match, DeletedItems is left unchanged.
        For n As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If (Me.DeletedItems.Item(n).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(n)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As TabletUPCCollection
        Dim rv As New TabletUPCCollection(m_DataManager)
        For Each d As TabletUPC In Me
            rv.Add(d.GetClone)
        Next
        Return rv
    End Function

#End Region

End Class
