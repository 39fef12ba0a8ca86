' Mirrors a bindable TabletVendorPartNo list against the back end. The two load methods empty the
' list and rebuild it from DTOs fetched either through DataManager's EmitterDataService, when it
' is set, or through a PosBeServiceClient closed after each call, and both pass
' DataManager.UserAuth. Update gathers inserted, changed and deleted members as DTOs, sends them,
' and merges the reply back by DtoGUID, reusing existing members and appending any it cannot
' match. Each member made here has ParentList set to this collection.
Imports PosCommon
Imports GalriVik
Imports System.ServiceModel
Imports StoreLiveWebXchange

Public Class TabletVendorPartNoCollection
    Inherits bindinglistView(Of TabletVendorPartNo)

#Region "Declarations"
    Private m_QueryHelper As New TabletVendorPartNoQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The DataManager supplies both the choice of service and the UserAuth sent with every call,
    ''' so the load and update methods need this constructor.
    ''' </summary>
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
        Return NewTabletVendorPartNo()
    End Function

    Public Function NewTabletVendorPartNo() As TabletVendorPartNo
        Return NewTabletVendorPartNo(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets neither a new GUID nor defaults. The load and merge
    ''' paths use this form because a DTO's data is loaded into the item right after.
    ''' </summary>
    Public Function NewTabletVendorPartNo(ByVal LoadDefaults As Boolean) As TabletVendorPartNo
        Dim newobj As New TabletVendorPartNo
        newobj.ParentList = Me
        If LoadDefaults Then
            newobj.DtoGUID = System.Guid.NewGuid
            newobj.LoadDefaults()
        End If
        Me.Add(newobj)
        Return newobj
    End Function

    Public ReadOnly Property Query() As TabletVendorPartNoQueryHelper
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
        RaiseListChangedEvents = False
        Try
            ClearItems()

            Dim dataList() As dtoTabletVendorPartNo
            ' A set EmitterDataService takes priority. Otherwise a client from
            ' DataManager.DataService is used and closed in the Finally whether or not
            ' GetTabletVendorPartNos succeeds.
            If (Me.DataManager.EmitterDataService IsNot Nothing) Then
                dataList = Me.DataManager.EmitterDataService.GetTabletVendorPartNos(Query.DataQuery, Me.DataManager.UserAuth).ToArray
            Else
                Dim svc As PosBeServiceClient = Me.DataManager.DataService
                Try
                    dataList = DirectCast(svc, PosBeServiceClient).GetTabletVendorPartNos(Query.DataQuery, Me.DataManager.UserAuth)
                Finally
                    DirectCast(svc, PosBeServiceClient).Close()
                End Try
            End If

            For Each dto As dtoTabletVendorPartNo In dataList
                ' Each DTO becomes a new member without defaults, in the order the service
                ' returned them.
                NewTabletVendorPartNo(False).LoadDataFromDto(dto)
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
            Dim dataList() As dtoTabletVendorPartNo

            If (Me.DataManager.EmitterDataService IsNot Nothing) Then
                dataList = Me.DataManager.EmitterDataService.GetTabletVendorPartNoWithDetails(Id, Me.DataManager.UserAuth).ToArray
            Else
                Dim svc As PosBeServiceClient = Me.DataManager.DataService
                Try
                    dataList = DirectCast(svc, PosBeServiceClient).GetTabletVendorPartNoWithDetails(Convert.ToInt32(Id), Me.DataManager.UserAuth)
                Finally
                    DirectCast(svc, PosBeServiceClient).Close()
                End Try
            End If

            For Each dto As dtoTabletVendorPartNo In dataList
                NewTabletVendorPartNo(False).LoadDataFromDto(dto)
            Next
        Finally
            RaiseListChangedEvents = True
            ResetBindings()
        End Try

    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New List(Of dtoTabletVendorPartNo)
        dtoList.AddRange(Me.Where(Function(s) s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        ' Deleted items go out as DTOs too. A returned DTO flagged IsDeleted later clears the
        ' matching entry from DeletedItems in MergeDtos.
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim mergeList() As dtoTabletVendorPartNo
        If (Me.DataManager.EmitterDataService IsNot Nothing) Then
            mergeList = Me.DataManager.EmitterDataService.UpdateTabletVendorPartNos(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = Me.DataManager.DataService
            Try
                mergeList = DirectCast(svc, PosBeServiceClient).UpdateTabletVendorPartNos(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                DirectCast(svc, PosBeServiceClient).Close()
            End Try
        End If

        ' Unlike the loads, Update does not clear the list first. Returned rows are merged into
        ' the existing members, so unsent members stay as they were.
        MergeDtos(mergeList)
    End Sub

    Public Overloads Sub MergeDtos(ByVal dtoList() As dtoTabletVendorPartNo)
        For Each dto As dtoTabletVendorPartNo In dtoList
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
    ''' When several members share a GUID, the first in list order wins. For example, if the list
    ''' holds A(g1) and B(g2), asking for g2 returns B, while asking for g3 appends and returns a
    ''' new blank member.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletVendorPartNo
        Dim rv As TabletVendorPartNo = Nothing
        Dim matchList As IEnumerable(Of TabletVendorPartNo) = Me.Where(Function(s) s.DtoGUID = g).Select(Function(s) s)

        If (matchList IsNot Nothing) AndAlso (matchList.Count > 0) Then
            rv = matchList(0)
        Else
            rv = Me.NewTabletVendorPartNo(False)
        End If
        Return rv
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For n As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If (Me.DeletedItems.Item(n).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(n)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As TabletVendorPartNoCollection
        ' The clone shares the same DataManager but gets a new query helper and an empty order-by
        ' field. Each item is cloned and added directly, bypassing the factory, so no defaults or
        ' GUIDs are assigned here.
        Dim rv As New TabletVendorPartNoCollection(m_DataManager)
        For Each d As TabletVendorPartNo In Me
            rv.Add(d.GetClone)
        Next
        Return rv
    End Function

#End Region

End Class
