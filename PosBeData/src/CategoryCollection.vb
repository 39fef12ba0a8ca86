' Keeps a bindable list of Category items, optionally tied to a parent Dept, in step with a data
' source. Loads clear the list and rebuild it from fetched DTOs. Update sends changed, inserted
' and deleted items in one batch and merges the reply back by DtoGUID. Every service call reads
' the DataManager property, which falls back to the parent Dept's list when no DataManager was
' given. FindOrAddCategoryByName chains these steps: it queries and reloads, and when nothing
' matches it creates the category, saves it and reloads departments.
Imports GalriVik
Imports PosCommon
Imports Emitter

Public Class CategoryCollection
    Inherits BindingListView(Of Category)
    Private m_QueryHelper As New CategoryQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentDept As Dept

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Only the parent is stored; the DataManager property later reaches the services through
    ''' m_ParentDept.ParentList.
    ''' </summary>
    Public Sub New(parentO As Dept)
        m_ParentDept = parentO
    End Sub
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentDept.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    ''' <summary>
    ''' New rows from data binding go through NewCategory(True), so they get a fresh DtoGUID and
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewCategory()
    End Function

    Public Function NewCategory() As Category
        Return NewCategory(True)
    End Function
    ''' <summary>
    ''' Every item is appended with ParentList set to this list; False skips the GUID and defaults
    ''' for items that are about to be filled from a DTO.
    ''' </summary>
    Public Function NewCategory(LoadDefaults As Boolean) As Category
        Dim O As New Category
        O.ParentList = Me
        If LoadDefaults Then
            O.DtoGUID = Guid.NewGuid
            O.LoadDefaults()
        End If
        Me.Add(O)
        Return O
    End Function
    Public ReadOnly Property Query() As CategoryQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the DataManager property, so a collection built only from a Dept loads and updates
    ''' through its parent. Items are cleared first.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim EmService As EmitterDataService = Me.DataManager.EmitterDataService
        Dim objDtos As dtoCategory()
        If EmService IsNot Nothing Then
            objDtos = EmService.GetCategorys(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim WebServices = Me.DataManager.DataService
            Try
                objDtos = WebServices.GetCategorys(Me.Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                WebServices.Close()
            End Try
        End If
        For Each objDto As dtoCategory In objDtos
            Me.NewCategory(False).LoadDataFromDto(objDto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim EmService As EmitterDataService = Me.DataManager.EmitterDataService
        Dim objDtos As dtoCategory()
        If EmService IsNot Nothing Then
            objDtos = EmService.GetCategoryWithDetails(Id, Me.DataManager.UserAuth).ToArray()
        Else
            Dim WebServices = Me.DataManager.DataService
            Try
                objDtos = WebServices.GetCategoryWithDetails(Id, Me.DataManager.UserAuth)
            Finally
                WebServices.Close()
            End Try
        End If
        For Each objDto As dtoCategory In objDtos
            Me.NewCategory(False).LoadDataFromDto(objDto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim objDtos As New List(Of dtoCategory)
        ' Items flagged as changed or inserted are collected first, then every entry in
        ' DeletedItems, so the service gets all pending work in one array.
        objDtos.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        objDtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim EmService As EmitterDataService = Me.DataManager.EmitterDataService
        Dim UpdatedDtos As dtoCategory()
        If EmService IsNot Nothing Then
            UpdatedDtos = EmService.UpdateCategorys(objDtos.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim WebServices = Me.DataManager.DataService
            Try
                UpdatedDtos = WebServices.UpdateCategorys(objDtos.ToArray, Me.DataManager.UserAuth)
            Finally
                WebServices.Close()
            End Try
        End If
        MergeDtos(UpdatedDtos)
    End Sub

    ''' <summary>
    ''' Example: a reply holding A (not deleted) and B (IsDeleted) reloads A into the item sharing
    ''' its DtoGUID, or into a newly appended one. B's entry is dropped from DeletedItems.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoCategory())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Category
        Dim result As Category = Nothing
        Dim foundObjs = From s In Me Where s.DtoGUID = g Select s
        If foundObjs IsNot Nothing AndAlso foundObjs.Count > 0 Then
            result = foundObjs(0)
        Else
            result = Me.NewCategory(False)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Scans from the end and returns on the first match, so at most one entry, the last with that
    ''' GUID, is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Zero stands for both "no parent" and "parent without a Dept_ID"; the account set lookup
    ''' below follows the same rule.
    ''' </summary>
    Public Function GetParentDeptId() As Integer
        If m_ParentDept IsNot Nothing AndAlso m_ParentDept.Dept_ID.HasValue Then
            Return m_ParentDept.Dept_ID.Value
        End If
        Return 0
    End Function

    Public Function GetParentAccountSetId() As Integer
        If m_ParentDept IsNot Nothing AndAlso m_ParentDept.Account_Set_ID.HasValue Then
            Return m_ParentDept.Account_Set_ID.Value
        End If
        Return 0
    End Function


    Public Function GetClone() As CategoryCollection
        Dim Result As New CategoryCollection(m_DataManager)
        ' The copy keeps the same parent Dept and DataManager, and its items come from each
        ' Category's own GetClone.
        Result.m_ParentDept = m_ParentDept

        For Each O As Category In Me
            Result.Add(O.GetClone())
        Next
        Return Result
    End Function
    ''' <summary>
    ''' Keeps only items whose Dept_ID is set and equals DeptId; items with no Dept_ID are left out.
    ''' </summary>
    Public Function GetClone(DeptId As Decimal) As CategoryCollection
        Dim Result As New CategoryCollection(m_DataManager)
        Result.m_ParentDept = m_ParentDept

        For Each O As Category In Me
            If O.Dept_ID.HasValue Then
                If O.Dept_ID.Value = DeptId Then
                    Result.Add(O.GetClone())
                End If
            End If
        Next
        Return Result
    End Function

    Public Function FindOrAddCategoryByName(DeptId As Integer, Name_Tx As String) As Category
        ' Only an empty or Nothing name is rejected, since VB's = treats Nothing as empty. The
        ' test runs before Trim, so a name of only spaces passes and searches for an empty name.
        If Name_Tx = String.Empty Then
            Return Nothing

        End If
        ' Clearing the query drops earlier conditions. The load then replaces this collection's
        ' contents with the matches, so items held before the call are gone afterwards.
        Me.Query.Clear()
        Me.Query.SetWhere_Name_TX_Equals(Name_Tx.Trim)
        Me.Query.SetWhere_Dept_ID_Equals(DeptId)
        Me.Query.SetWhere_Activ_YN_Equals("Y")
        Me.LoadDataUsingQuery()
        If Me.Count > 0 Then
            Return Me.Item(0)
        End If
        ' The new category is active and stores the trimmed name, as used by the search.
        Dim newO = Me.NewCategory()
        newO.Activ_YN = "Y"
        newO.Name_TX = Name_Tx.Trim
        newO.Dept_ID = DeptId
        ' Update sends the new category together with any other pending changes. If the reply
        ' carries the same DtoGUID, the saved values are merged back into newO.
        Me.Update()
        ' This reload runs only on the create path, not when an existing category is found.
        Me.DataManager.BoLov.ReloadDepts(True)
        Return newO
    End Function
End Class
