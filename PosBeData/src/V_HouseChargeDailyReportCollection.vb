' Holds a bindable list of V_HouseChargeDailyReport items and exchanges them with the back end as
' DTOs, matched by DtoGUID. LoadDataUsingQuery and Update use the DataManager's EmitterDataService
' when set, and otherwise a PosBeServiceClient closed after each call. LoadDataWithDetails always
' uses that client, fetching by a numeric id. Update sends changed, inserted and deleted items,
' then MergeDtos applies the returned DTOs. Every load clears the list first, and all paths need a
' DataManager supplied at construction.
Option Strict On
Imports System
Imports System.Linq
Imports PosCommon
Imports GalriVik

Public Class V_HouseChargeDailyReportCollection
    Inherits BindingListView(Of V_HouseChargeDailyReport)

    'declarations
    Private m_QueryHelper As V_HouseChargeDailyReportQueryHelper = New V_HouseChargeDailyReportQueryHelper
    ''' <summary>
    ''' Defaults to an empty string; access goes through OrderbyField, and GetClone does not copy
    ''' it.
    ''' </summary>
    Private m_OrderByField As String = "" 'don't reference directly.. use the property.
    Private m_DataManager As DataManager

    'constructors

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing; every load and Update dereferences it, so those calls need
    ''' the DataManager constructor.
    ''' </summary>
    Public Sub New()

    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    'command methods

    Protected Overrides Function AddNewCore() As Object
        ' Rows added by a bound control go through the defaults path, so they get a new DtoGUID
        ' and default values.
        Return Me.NewV_HouseChargeDailyReport
    End Function

    Public Function NewV_HouseChargeDailyReport() As V_HouseChargeDailyReport
        Return NewV_HouseChargeDailyReport(True)
    End Function

    ''' <summary>
    ''' LoadDefaults True assigns a new GUID and defaults for user-created rows. False is used for
    ''' service data, where LoadDataFromDto supplies the GUID. Either way the item gets this list as
    ''' ParentList and is appended.
    ''' </summary>
    Public Function NewV_HouseChargeDailyReport(ByVal LoadDefaults As Boolean) As V_HouseChargeDailyReport

        Dim dBo As New V_HouseChargeDailyReport
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid
            dBo.LoadDefaults()
            Me.Add(dBo)

        Else
            Me.Add(dBo)
        End If

        Return dBo
    End Function

    Public ReadOnly Property Query() As V_HouseChargeDailyReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clear the collection
        Me.ClearItems()

        ' Get the data and populate.
        Dim DtoList As dtoV_HouseChargeDailyReport()
        Dim theEmitterService As EmitterDataService = Me.m_DataManager.EmitterDataService
        ' The emitter path converts its result with ToArray. The fallback client is closed in
        ' Finally even when the call throws.
        If theEmitterService IsNot Nothing Then
            DtoList = theEmitterService.GetV_HouseChargeDailyReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim theService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                DtoList = theService.GetV_HouseChargeDailyReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                theService.Close()
            End Try
        End If


        For Each dtoItem As dtoV_HouseChargeDailyReport In DtoList
            NewV_HouseChargeDailyReport(False).LoadDataFromDto(dtoItem)
        Next

    End Sub

    ''' <summary>
    ''' Replaces the contents with the rows the service returns for Id. This path never consults the
    ''' emitter.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        ' Clear the collection and detail collections
        Me.ClearItems()

        Dim theService As PosBeServiceClient = Me.m_DataManager.DataService
        Dim DtoList As dtoV_HouseChargeDailyReport() = Nothing
        Try
            ' CType converts the string id to an Integer, for example "42" becomes 42. A
            ' non-numeric value throws before the service call, and Finally still closes the
            ' client.
            DtoList = theService.GetV_HouseChargeDailyReportWithDetails(CType(Id, Integer), m_DataManager.UserAuth)
        Finally
            theService.Close()
        End Try
        For Each dtoItem As dtoV_HouseChargeDailyReport In DtoList
            NewV_HouseChargeDailyReport(False).LoadDataFromDto(dtoItem)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim ToUpdate As New List(Of dtoV_HouseChargeDailyReport)

        ' Changed or inserted live items go first, then every entry in DeletedItems; with nothing
        ' pending, an empty array is still sent.
        ToUpdate.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ToUpdate.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        'Get the service client.
        Dim returnList As dtoV_HouseChargeDailyReport()
        Dim theEmitterService As EmitterDataService = Me.m_DataManager.EmitterDataService
        ' The emitter reply is converted with ToArray. Otherwise the service client is closed
        ' after the call, whatever its outcome.
        If theEmitterService IsNot Nothing Then
            returnList = theEmitterService.UpdateV_HouseChargeDailyReports(ToUpdate.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim theService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                returnList = theService.UpdateV_HouseChargeDailyReports(ToUpdate.ToArray, m_DataManager.UserAuth)
            Finally
                theService.Close()
            End Try
        End If


        'Merge in the changes
        Me.MergeDtos(returnList)

    End Sub

    ''' <summary>
    ''' A DTO marked deleted drops the matching DeletedItems entry, so it is not sent again. Other
    ''' DTOs overwrite the item with the same GUID, or a new one appended for it.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_HouseChargeDailyReport())
        For Each dto As dtoV_HouseChargeDailyReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next

    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_HouseChargeDailyReport

        Dim returnV As V_HouseChargeDailyReport = Nothing

        Dim matchingMembers = From s In Me Where s.DtoGUID = g
                             Select s

        ' The first item with DtoGUID g is returned. With no match, a new item without defaults is
        ' appended, so an unknown GUID in a reply becomes a new row.
        If Not matchingMembers Is Nothing AndAlso matchingMembers.Count > 0 Then
            returnV = matchingMembers(0)
        Else
            returnV = Me.NewV_HouseChargeDailyReport(False)
        End If

        Return returnV

    End Function

    'Removes the first record it finds in the deleted items collection with the specified g.
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Scans backward and stops after one removal, so with duplicate GUIDs only the
        ' highest-index entry is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares the DataManager and holds each item's own GetClone. Deleted items,
    ''' OrderbyField and query settings are not carried over.
    ''' </summary>
    Public Function GetClone() As V_HouseChargeDailyReportCollection
        GetClone = New V_HouseChargeDailyReportCollection(m_DataManager)
        For Each item As V_HouseChargeDailyReport In Me
            GetClone.Add(item.GetClone())
        Next
    End Function

End Class
