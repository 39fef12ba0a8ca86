' Ties a bindable list of TabletVendors to the back-end service through its DataManager. Loading
' by query or by Id replaces the whole list, while Update sends only inserted, changed and deleted
' members and merges the service's reply into the members already present. The service used is the
' DataManager's EmitterDataService if it is set, otherwise a PosBeServiceClient that is closed
' once its single call returns or throws. DtoGUID is the key that ties returned DTOs to members
' and to DeletedItems entries.
Imports PosCommon
Imports GalriVik
Imports System.ServiceModel
Imports StoreLiveWebXchange

Public Class TabletVendorsCollection
    Inherits bindinglistView(Of TabletVendors)

#Region "Declarations"
    ''' <summary>
    ''' Its DataQuery is what LoadDataUsingQuery passes to GetTabletVendorss.
    ''' </summary>
    Private m_QueryHelper As New TabletVendorsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#End Region

#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewTabletVendors()
    End Function

    Public Function NewTabletVendors() As TabletVendors
        Return NewTabletVendors(True)
    End Function

    Public Function NewTabletVendors(ByVal LoadDefaults As Boolean) As TabletVendors
        Dim newobj As New TabletVendors
        newobj.ParentList = Me
        If LoadDefaults Then
            newobj.DtoGUID = System.Guid.NewGuid
            newobj.LoadDefaults()
        End If
        ' The item is appended before it is returned, so every caller,
        ' GetMatchingOrNewMemberByGUID included, grows the list by one.
        Me.Add(newobj)
        Return newobj
    End Function

    Public ReadOnly Property Query() As TabletVendorsQueryHelper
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
        ' Suppressing change events here and calling ResetBindings in the Finally gives bound
        ' controls one refresh for the whole reload, including when the fetch fails after
        ' ClearItems has already emptied the list.
        RaiseListChangedEvents = False
        Try
            ClearItems()

            Dim dataList() As dtoTabletVendors
            If (Me.DataManager.EmitterDataService IsNot Nothing) Then
                dataList = Me.DataManager.EmitterDataService.GetTabletVendorss(Query.DataQuery, Me.DataManager.UserAuth).ToArray
            Else
                Dim svc As PosBeServiceClient = Me.DataManager.DataService
                Try
                    dataList = DirectCast(svc, PosBeServiceClient).GetTabletVendorss(Query.DataQuery, Me.DataManager.UserAuth)
                Finally
                    DirectCast(svc, PosBeServiceClient).Close()
                End Try
            End If

            For Each dto As dtoTabletVendors In dataList
                NewTabletVendors(False).LoadDataFromDto(dto)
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
            Dim dataList() As dtoTabletVendors

            If (Me.DataManager.EmitterDataService IsNot Nothing) Then
                dataList = Me.DataManager.EmitterDataService.GetTabletVendorsWithDetails(Id, Me.DataManager.UserAuth).ToArray
            Else
                Dim svc As PosBeServiceClient = Me.DataManager.DataService
                Try
                    ' The emitter path keeps the Decimal Id, but this path rounds it to the
                    ' nearest Int32, with ties going to the even value. For example, 7.5 becomes 8
                    ' and 6.5 becomes 6.
                    dataList = DirectCast(svc, PosBeServiceClient).GetTabletVendorsWithDetails(Convert.ToInt32(Id), Me.DataManager.UserAuth)
                Finally
                    DirectCast(svc, PosBeServiceClient).Close()
                End Try
            End If

            For Each dto As dtoTabletVendors In dataList
                NewTabletVendors(False).LoadDataFromDto(dto)
            Next
        Finally
            RaiseListChangedEvents = True
            ResetBindings()
        End Try

    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoTabletVendors)
        ' A member is sent if either HasChanges or IsInserted is true. Unchanged members add
        ' nothing to the request.
        dtoList.AddRange(Me.Where(Function(s) s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim mergeList() As dtoTabletVendors
        If (Me.DataManager.EmitterDataService IsNot Nothing) Then
            mergeList = Me.DataManager.EmitterDataService.UpdateTabletVendorss(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = Me.DataManager.DataService
            Try
                mergeList = DirectCast(svc, PosBeServiceClient).UpdateTabletVendorss(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                DirectCast(svc, PosBeServiceClient).Close()
            End Try
        End If

        MergeDtos(mergeList)
    End Sub

    ''' <summary>
    ''' Every returned DTO is handled in order. An IsDeleted DTO only trims DeletedItems and never
    ''' touches the visible list, while every other DTO updates or adds a member.
    ''' </summary>
    Public Overloads Sub MergeDtos(ByVal dtoList() As dtoTabletVendors)
        For Each dto As dtoTabletVendors In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletVendors
        Dim rv As TabletVendors = Nothing
        Dim matchList As IEnumerable(Of TabletVendors) = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)

        ' Count runs the Where filter over the whole list. When nothing matches, a member without
        ' defaults is appended, and the caller's LoadDataFromDto then fills it.
        If (matchList IsNot Nothing) AndAlso (matchList.Count > 0) Then
            rv = matchList(0)
        Else
            rv = Me.NewTabletVendors(False)
        End If
        Return rv
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Removes at most one entry, the last one with this GUID. The loop runs backwards from
        ' Count - 1, so RemoveAt never shifts an index that has yet to be checked.
        For n As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If (Me.DeletedItems.Item(n).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(n)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As TabletVendorsCollection
        Dim rv As New TabletVendorsCollection(m_DataManager)
        For Each d As TabletVendors In Me
            rv.Add(d.GetClone)
        Next
        Return rv
    End Function

#End Region

End Class
