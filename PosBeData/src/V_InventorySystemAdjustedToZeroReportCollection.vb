' Maintains a bindable list of V_InventorySystemAdjustedToZeroReport items and syncs it with a
' data source chosen through the DataManager. When the DataManager exposes an EmitterDataService,
' both loading and Update go through it; otherwise they fall back to a PosBe service client that
' is closed after each call. Returned dtos become members on load and are merged back by DtoGUID
' after Update.
Imports GalriVik
Imports PosCommon
Public Class V_InventorySystemAdjustedToZeroReportCollection
    Inherits BindingListView(Of V_InventorySystemAdjustedToZeroReport)
    Private m_QueryHelper As New V_InventorySystemAdjustedToZeroReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Without a DataManager the load and update paths have no data source to choose from.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Rows added by a binding source get a new DtoGUID and defaults through the factory below.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventorySystemAdjustedToZeroReport()
    End Function
    Public Function NewV_InventorySystemAdjustedToZeroReport() As V_InventorySystemAdjustedToZeroReport
        Return NewV_InventorySystemAdjustedToZeroReport(True)
    End Function
    ''' <summary>
    ''' Passing False skips the GUID and defaults, for items that are filled from a dto immediately;
    ''' the item joins this list either way.
    ''' </summary>
    Public Function NewV_InventorySystemAdjustedToZeroReport(ByVal LoadDefaults As Boolean) As V_InventorySystemAdjustedToZeroReport
        Dim anItem As New V_InventorySystemAdjustedToZeroReport
        anItem.ParentList = Me
        If LoadDefaults Then
            anItem.DtoGUID = Guid.NewGuid
            anItem.LoadDefaults()
        End If
        Me.Add(anItem)

        Return anItem
    End Function
    Public ReadOnly Property Query() As V_InventorySystemAdjustedToZeroReportQueryHelper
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
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        ' The emitter service is checked first; its result is turned into an array with ToArray,
        ' and no client is opened or closed on this path.
        Dim aEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim aDtoList() As dtoV_InventorySystemAdjustedToZeroReport
        If aEmitterDataService IsNot Nothing Then
            aDtoList = aEmitterDataService.GetV_InventorySystemAdjustedToZeroReports(Query.DataQuery, m_DataManager.UserAuth).ToArray

        Else

            ' Only the fallback path creates a service client, and Finally closes it whether or
            ' not the fetch succeeds.
            Dim Serv As PosBeServiceClient = m_DataManager.DataService

            Try
                aDtoList = Serv.GetV_InventorySystemAdjustedToZeroReports(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                Serv.Close()
            End Try
        End If

        ' Each dto becomes a member built without defaults and is then filled from the dto.
        For Each aDto As dtoV_InventorySystemAdjustedToZeroReport In aDtoList
            NewV_InventorySystemAdjustedToZeroReport(False).LoadDataFromDto(aDto)
        Next aDto
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_InventorySystemAdjustedToZeroReport)
        ' Example: three members of which one is edited, plus two deleted ones, send three dtos in
        ' a single call.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim aEmitterDataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim retDtoList() As dtoV_InventorySystemAdjustedToZeroReport
        If aEmitterDataService IsNot Nothing Then
            ' The source is chosen as in loading: the emitter service is used whenever it is not
            ' Nothing.
            retDtoList = aEmitterDataService.UpdateV_InventorySystemAdjustedToZeroReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray

        Else

            Dim Serv As PosBeServiceClient = m_DataManager.DataService

            Try
                retDtoList = Serv.UpdateV_InventorySystemAdjustedToZeroReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                Serv.Close()
            End Try
        End If

        ' This is only reached after a successful call, so a failure leaves the local members and
        ' DeletedItems untouched.
        MergeDtos(retDtoList)

    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoV_InventorySystemAdjustedToZeroReport)
        For Each aDto In dtoList
            With aDto
                ' Deleted dtos are matched only against DeletedItems; live members are refreshed
                ' in place or created when their GUID is new.
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(aDto)
                End If
            End With
        Next aDto
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InventorySystemAdjustedToZeroReport
        Dim aMember As V_InventorySystemAdjustedToZeroReport = Nothing
        Dim matchingMembers = From s In Me Where s.DtoGUID = g Select s
        ' If several members share the GUID, the first in list order is returned.
        If matchingMembers IsNot Nothing AndAlso matchingMembers.Count > 0 Then
            aMember = matchingMembers(0)
        Else
            aMember = NewV_InventorySystemAdjustedToZeroReport(False)
        End If
        Return aMember
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removal stops after one hit, so if DeletedItems holds duplicate GUIDs, the others
        ' remain.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            With Me.DeletedItems.Item(i)
                If .DtoGUID = g Then
                    Me.DeletedItems.RemoveAt(i)
                    Exit Sub
                End If
            End With
        Next i
    End Sub
    Public Function GetClone() As V_InventorySystemAdjustedToZeroReportCollection
        ' Clones are added through Add, bypassing the factory, so their GUIDs and values come from
        ' GetClone.
        Dim aList As New V_InventorySystemAdjustedToZeroReportCollection(m_DataManager)
        For Each aMember In Me
            aList.Add(aMember.GetClone())
        Next aMember
        Return aList
    End Function
End Class
