' Holds a bindable list of V_InventoryReorderReport items that is read from and written back to
' the PosBe service through the DataManager. LoadDataUsingQuery replaces the contents with one
' member per dto that matches the query helper's DataQuery. Update sends the pending changes and
' merges the returned dtos by DtoGUID.
Imports GalriVik
Imports PosCommon
Public Class V_InventoryReorderReportCollection
    Inherits BindingListView(Of V_InventoryReorderReport)
    Private m_QueryHelper As New V_InventoryReorderReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' This is the only constructor that sets the DataManager that loading and Update rely on.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' New rows from a binding source arrive here and go through the defaulting factory.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryReorderReport()
    End Function
    Public Function NewV_InventoryReorderReport() As V_InventoryReorderReport
        Return NewV_InventoryReorderReport(True)
    End Function
    Public Function NewV_InventoryReorderReport(ByVal LoadDefaults As Boolean) As V_InventoryReorderReport
        Dim anItem As New V_InventoryReorderReport
        anItem.ParentList = Me
        ' A fresh GUID and defaults are only made for new rows; items built for loading or merging
        ' are filled from a dto right after this returns.
        If LoadDefaults Then
            anItem.DtoGUID = Guid.NewGuid
            anItem.LoadDefaults()
        End If
        Me.Add(anItem)

        Return anItem
    End Function
    Public ReadOnly Property Query() As V_InventoryReorderReportQueryHelper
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
        Dim Serv As PosBeServiceClient = m_DataManager.DataService
        Dim aDtoList() As dtoV_InventoryReorderReport
        Try
            aDtoList = Serv.GetV_InventoryReorderReports(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            ' Close runs in Finally, so the client is closed even when the fetch throws; the
            ' exception still propagates and nothing is loaded.
            Serv.Close()
        End Try
        For Each aDto As dtoV_InventoryReorderReport In aDtoList
            NewV_InventoryReorderReport(False).LoadDataFromDto(aDto)
        Next aDto
    End Sub


    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_InventoryReorderReport)
        ' Members that are neither changed nor inserted are skipped, and removed members are sent
        ' from DeletedItems, so removals travel in the same call.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim Serv As PosBeServiceClient = m_DataManager.DataService
        Dim retDtoList As dtoV_InventoryReorderReport()
        Try
            retDtoList = Serv.UpdateV_InventoryReorderReports(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            Serv.Close()
        End Try

        ' Example: a returned dto with an unknown GUID adds a new member, while one marked deleted
        ' clears the matching DeletedItems entry.
        MergeDtos(retDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoV_InventoryReorderReport)
        For Each aDto In dtoList
            With aDto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(aDto)
                End If
            End With
        Next aDto
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InventoryReorderReport
        Dim aMember As V_InventoryReorderReport = Nothing
        Dim matchingMembers = From s In Me Where s.DtoGUID = g Select s
        ' Count runs the query; index 0 then picks the first match in list order.
        If matchingMembers IsNot Nothing AndAlso matchingMembers.Count > 0 Then
            aMember = matchingMembers(0)
        Else
            aMember = NewV_InventoryReorderReport(False)
        End If
        Return aMember
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks DeletedItems backwards and removes only the first matching entry it finds.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            With Me.DeletedItems.Item(i)
                If .DtoGUID = g Then
                    Me.DeletedItems.RemoveAt(i)
                    Exit Sub
                End If
            End With
        Next i
    End Sub
    Public Function GetClone() As V_InventoryReorderReportCollection
        ' Members are cloned one by one into a list that shares this DataManager; the copy gets a
        ' new query helper and an empty order field.
        Dim aList As New V_InventoryReorderReportCollection(m_DataManager)
        For Each aMember In Me
            aList.Add(aMember.GetClone())
        Next aMember
        Return aList
    End Function
End Class
