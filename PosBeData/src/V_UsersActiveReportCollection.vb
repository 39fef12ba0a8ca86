' Holds a bindable list of V_UsersActiveReport items loaded from and saved to the data service.
' Every service call here goes through the DataManager's PosBeServiceClient, closed in a Finally,
' with no emitter path. Loads clear the list and rebuild it from DTOs. Update sends pending
' changes and deletions, then merges the returned DTOs back into members by DtoGUID.
Option Strict On
Imports PosCommon
Public Class V_UsersActiveReportCollection
    Inherits GalriVik.BindingListView(Of V_UsersActiveReport)

    Private m_QueryHelper As New V_UsersActiveReportQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Supplies DataService and UserAuth; it is Nothing when the parameterless constructor is used.
    ''' </summary>
    Private m_DataManager As DataManager

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New()
        'Allow V_UsersActiveReport List not attached to a DataManager for serialization
    End Sub

    ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_UsersActiveReport()
    End Function

    Public Function NewV_UsersActiveReport() As V_UsersActiveReport
        Return NewV_UsersActiveReport(True)
    End Function

    ''' <summary>
    ''' Both branches attach the item to this list and append it; only the True branch assigns a
    ''' GUID and defaults.
    ''' </summary>
    Public Function NewV_UsersActiveReport(ByVal LoadDefaults As Boolean) As V_UsersActiveReport
        Dim newItem As New V_UsersActiveReport
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = System.Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)

        Return newItem
    End Function

    Public ReadOnly Property Query() As V_UsersActiveReportQueryHelper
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
    ''' Clearing first means a load replaces the contents, and an empty result leaves an empty list.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim Svc As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As dtoV_UsersActiveReport = Nothing
        Try
            dtoList = Svc.GetV_UsersActiveReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            Svc.Close()
        End Try

        For Each dtoItem As dtoV_UsersActiveReport In dtoList
            NewV_UsersActiveReport(False).LoadDataFromDto(dtoItem)
        Next
    End Sub

    ''' <summary>
    ''' Only changed or inserted items and the entries in DeletedItems are sent, so an Update with
    ''' no pending work sends an empty array.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_UsersActiveReport)
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim Svc As PosBeServiceClient = m_DataManager.DataService
        Dim dtoResults() As dtoV_UsersActiveReport = Nothing
        Try
            dtoResults = Svc.UpdateV_UsersActiveReports(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            Svc.Close()
        End Try
        MergeDtos(dtoResults)
    End Sub

    ''' <summary>
    ''' A deleted result removes its entry from DeletedItems. Other results update the member with
    ''' that GUID, or a newly appended member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_UsersActiveReport)
        For Each dItem As dtoV_UsersActiveReport In dtoList
            With dItem
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dItem)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_UsersActiveReport
        Dim v As V_UsersActiveReport = Nothing
        Dim dBo = (From s In Me Where s.DtoGUID = g Select s)

        If dBo IsNot Nothing AndAlso dBo.Count > 0 Then
            v = dBo(0)
        Else
            v = NewV_UsersActiveReport(False)
        End If
        Return v
    End Function


    ''' <summary>
    ''' The backward scan stops at the first GUID match, so at most one entry is removed per call.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies go through each item's GetClone and Add. The copy keeps this DataManager but none of
    ''' the DeletedItems.
    ''' </summary>
    Public Function GetClone() As V_UsersActiveReportCollection
        Dim retVal As New V_UsersActiveReportCollection(m_DataManager)

        For Each dBo As V_UsersActiveReport In Me
            retVal.Add(dBo.GetClone)
        Next
        Return retVal
    End Function

End Class
