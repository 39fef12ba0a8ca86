' Manages a bindable list of V_MiscItemReports items and syncs it with the back-end service
' through the given DataManager. LoadDataUsingQuery clears the list and fills it from the DTOs
' that match Query.DataQuery. Update sends the modified, inserted and deleted items as one batch,
' then merges the reply into the list by GUID. Calls go to DataManager.EmitterDataService if it is
' set, otherwise to a PosBeServiceClient that is closed once the call ends. Items made by the load
' and merge paths come from NewV_MiscItemReports, which links each item to this list.
Imports GalriVik
Imports PosCommon
Public Class V_MiscItemReportsCollection
    Inherits GalriVik.BindingListView(Of V_MiscItemReports)

    Private m_QueryHelper As PosCommon.V_MiscItemReportsQueryHelper = New PosCommon.V_MiscItemReportsQueryHelper

#Region "Properties"
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#End Region

#Region "PropertiesGUI"

#End Region

#Region "Constructors"
    Public Sub New(ByVal dm As PosBeData.DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This constructor gives no DataManager, and the load and update methods read m_DataManager
    ''' directly, so they need the other constructor.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region "Properites"
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


#End Region

#Region "Methos"
    ''' <summary>
    ''' Rows added through the list's new-item path get a fresh GUID and their defaults, because
    ''' they go through the parameterless factory.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_MiscItemReports()
    End Function

    Public Function NewV_MiscItemReports() As V_MiscItemReports
        Return NewV_MiscItemReports(True)
    End Function

    ''' <summary>
    ''' When LoadDefaults is False, neither the GUID nor the defaults are set. That is left to the
    ''' DTO loaded right after.
    ''' </summary>
    Public Function NewV_MiscItemReports(ByVal LoadDefaults As Boolean) As V_MiscItemReports
        Dim dtoV_MiscItemReports As V_MiscItemReports = New V_MiscItemReports()
        dtoV_MiscItemReports.ParentList = Me
        If (LoadDefaults = True) Then
            dtoV_MiscItemReports.DtoGUID = Guid.NewGuid()
            dtoV_MiscItemReports.LoadDefaults()
        End If
        MyBase.Add(dtoV_MiscItemReports)
        Return dtoV_MiscItemReports
    End Function


    Public ReadOnly Property Query As PosCommon.V_MiscItemReportsQueryHelper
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

    ''' <summary>
    ''' Current items are discarded before the call. The Finally block closes the client whether or
    ''' not the call succeeds.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim arr As PosCommon.dtoV_MiscItemReports()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arr = m_DataManager.EmitterDataService.GetV_MiscItemReportss(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arr = clt.GetV_MiscItemReportss(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If
        For Each dtoV_MiscItemReports As PosCommon.dtoV_MiscItemReports In arr
            Me.NewV_MiscItemReports(False).LoadDataFromDto(dtoV_MiscItemReports)
        Next
    End Sub

    ''' <summary>
    ''' Example: 1 inserted item, 1 edited item and 2 entries in DeletedItems make a batch of 4
    ''' DTOs, while unchanged items are left out.
    ''' </summary>
    Public Overrides Sub Update()
        Dim arrDto As New List(Of PosCommon.dtoV_MiscItemReports)
        arrDto.AddRange(From s As V_MiscItemReports In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        arrDto.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim arrResult As PosCommon.dtoV_MiscItemReports()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            arrResult = m_DataManager.EmitterDataService.UpdateV_MiscItemReportss(arrDto.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim clt As PosBeServiceClient = m_DataManager.DataService
            Try
                arrResult = clt.UpdateV_MiscItemReportss(arrDto.ToArray(), m_DataManager.UserAuth)
            Finally
                clt.Close()
            End Try
        End If

        ' The reply is merged rather than reloaded, so items already in the list are updated in
        ' place.
        Me.MergeDtos(arrResult)
    End Sub
#Region "Protected Methods"

    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_MiscItemReports())
        ' Deleted DTOs clear their pending entry in DeletedItems. The rest update the item with
        ' the same GUID, or add a new item when there is none.
        For Each dto As PosCommon.dtoV_MiscItemReports In dtoList
            Dim entity = dto
            If entity.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(entity.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(entity.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_MiscItemReports
        Dim result As V_MiscItemReports = Nothing
        Dim item = From s As V_MiscItemReports In Me Where s.DtoGUID = g Select s

        ' With duplicates, the first match is returned. With no match, an empty item is appended
        ' for the caller to fill.
        If item IsNot Nothing AndAlso item.Count > 0 Then
            result = item(0)
        Else
            result = Me.NewV_MiscItemReports(LoadDefaults:=False)
        End If

        Return result

    End Function
#End Region


    ''' <summary>
    ''' Removes the last item in DeletedItems that has a matching GUID
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Exit Sub ends the scan after one removal. An unknown GUID leaves DeletedItems untouched.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim item As V_MiscItemReports = Me.DeletedItems(i)
            If item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_MiscItemReportsCollection
        ' The copy uses the same DataManager. Clones are added with Add, so they receive no new
        ' GUID or defaults.
        Dim result As New V_MiscItemReportsCollection(Me.m_DataManager)
        For Each bo In Me
            result.Add(bo.GetClone)
        Next
        Return result
    End Function

#End Region


End Class
