' Keeps a bindable list of Dept items loaded from and saved to the back end as dtoDept arrays,
' using the EmitterDataService when present and otherwise a PosBeServiceClient that is closed in
' Finally. Loads clear the list and rebuild it from DTOs; Update batches changed, inserted and
' deleted items and merges the returned DTOs by DtoGUID. FindOrAddDeptByName ties these together:
' it reuses the Query helper and LoadDataUsingQuery to search, and it creates and saves a new
' department through NewDept and Update when the search is empty. Every path reads m_DataManager,
' so it must be set through the constructor.
Imports PosCommon
Imports GalriVik
Imports EmitterLib

Public Class DeptCollection
    Inherits BindingListView(Of PosBeData.Dept)
    
    Private m_QueryHelper As New DeptQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    
    Public Sub New()
    End Sub

    
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    
    Protected Overrides Function AddNewCore() As Object
        Return NewDept()
    End Function

    
    Public Function NewDept() As Dept
        Return NewDept(True)
    End Function

    
    Public Function NewDept(ByVal LoadDefaults As Boolean) As Dept
        Dim nItem As New PosBeData.Dept
        nItem.ParentList = Me
        If LoadDefaults = True Then
            nItem.DtoGUID = Guid.NewGuid
            nItem.LoadDefaults
        End If
        Me.Add(nItem)
        Return nItem
    End Function


    
    Public ReadOnly Property Query() As DeptQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set (ByVal value As String)
            m_OrderByField = value
        End Set
    End Property


    
    Public Sub LoadDataUsingQuery()
        Me.ClearItems
        Dim emData As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As posCommon.dtoDept()
	    If emData IsNot Nothing Then
		    dtoList = emData.GetDepts(Query.DataQuery, m_DataManager.UserAuth).ToArray
	    Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svcClient.GetDepts(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svcClient.Close
            End Try
	    End If
        For Each Dto As posCommon.dtoDept In dtoList
            NewDept(False).LoadDataFromDto(Dto)
        Next
    End Sub

    
    ''' <summary>
    ''' Only the service path converts with CInt, which rounds half to even, so an Id of 2.5 reaches
    ''' the service as 2 while the emitter receives 2.5.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems
        Dim emData As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As posCommon.dtoDept()
	    If emData IsNot Nothing Then
		    dtoList = emData.GetDeptWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = svcClient.GetDeptWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                svcClient.Close
            End Try
        End If
        For Each Dto As posCommon.dtoDept In dtoList
            NewDept(False).LoadDataFromDto(Dto)
        Next
    End Sub


    
    Public Overrides Sub Update()
        Dim dtoList As New List(Of posCommon.dtoDept)
        dtoList.AddRange((From s As Dept In Me Where s.HasChanges Or s.IsInserted Select s.GetDto).ToArray)
        dtoList.AddRange((From dBo As Dept In DeletedItems Select dBo.GetDto).ToArray)
        Dim emData As EmitterDataService = m_DataManager.EmitterDataService
        Dim ret As posCommon.dtoDept()
        If emData IsNot Nothing Then
            ret = emData.UpdateDepts(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = m_DataManager.DataService
            Try
                ret = svcClient.UpdateDepts(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                svcClient.Close
            End Try
        End If
        MergeDtos(ret)
    End Sub

    
    ''' <summary>
    ''' Deleted DTOs only drop their entry from DeletedItems; all others update the live item with
    ''' the same DtoGUID or a newly appended one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoDept())
        For Each r As PosCommon.dtoDept In dtoList
            With r
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(r)
                End If
            End With
        Next
    End Sub

    
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Dept
        Dim rtn As Dept = Nothing
        Dim listMatch = (From s As Dept In Me Where s.DtoGUID = g Select s).ToArray
        If listMatch IsNot Nothing AndAlso listMatch.Count > 0 Then
            rtn = listMatch(0)
        Else
            rtn = NewDept(False)
        End If
        Return rtn
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    
    ''' <summary>
    ''' The clone gets a GetClone copy of each item but not the query settings, the order field or
    ''' the deleted items.
    ''' </summary>
    Public Function GetClone() As DeptCollection
        Dim clone As New DeptCollection( _
                        DBConn)
        For Each itm As Dept In Me
            clone.Add(itm.GetClone)
        Next
        Return clone
    End Function

    ''' <summary>
    ''' Searches for an active department with the trimmed name and returns the first hit; if none
    ''' is found, it creates one, saves it and returns it. In both cases the collection ends up
    ''' holding only the search result and any department created here.
    ''' </summary>
    Public Function FindOrAddDeptByName(Name_Tx As String) As Dept
        Dim rtn As Dept
        ' A name of Nothing also compares equal to String.Empty in Visual Basic, so it returns
        ' Nothing without a query.
        If Name_Tx <> String.Empty Then
            'find existing
            Query.Clear
            Query.SetWhere_Name_TX_Equals(Name_Tx.Trim)
            Query.SetWhere_Activ_YN_Equals("Y")
            ' LoadDataUsingQuery starts with ClearItems, so any departments held before this call
            ' are no longer in the list.
            LoadDataUsingQuery()
            If Me.Count > 0 Then
                rtn = Me.Item(0)
            Else
                'create new
                Dim createdDept As Dept = NewDept()
                createdDept.Activ_YN = "Y"
                ' The new dept stores the trimmed name, as used by the search.
                createdDept.Name_TX = Name_Tx.Trim
                ' NewDept gave the item a fresh DtoGUID, so MergeDtos can find this same instance
                ' and load the returned DTO into it, provided the reply carries that GUID.
                Me.Update()
                ' Reload is asked for only after the insert has been saved, so it runs against
                ' data that already contains the new department.
                m_DataManager.BoLov.ReloadDepts(True)
                rtn = createdDept
            End If
        Else
            Return Nothing
        End If
        return rtn
    End Function
End Class
