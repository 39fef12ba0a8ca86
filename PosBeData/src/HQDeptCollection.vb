' Binds a list of HQDept objects to a remote data service through a DataManager. Both load methods
' empty the list and append one member per dto the service returns. Update sends only members that
' have changes, were inserted or sit in DeletedItems, then folds the service's reply back in by
' DtoGUID. The service is closed after each call whether it succeeds or throws.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class HQDeptCollection
    Inherits BindingListView(Of HQDept)
    Private m_QueryHelper As New HQDeptQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' m_DataManager is set only here. A list made with the parameterless designer constructor has
    ''' none, so loading or updating it fails when the DataManager is dereferenced.
    ''' </summary>
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    'Note: To enable databinding in the designer you need to use a parameterless constructor
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    'Note: This only works for a databound collection.
    'it does not work for unbound child collections
    Protected Overrides Function AddNewCore() As Object
        Return NewHQDept()
    End Function

    Public Function NewHQDept() As HQDept
        Return NewHQDept(True)
    End Function

    ''' <summary>
    ''' Passing False skips the new GUID and the defaults; the load and merge paths use this because
    ''' the dto supplies the data. Either way, ParentList is set before Add, so the member is linked
    ''' to this list when it joins.
    ''' </summary>
    Public Function NewHQDept(LoadDefaults As Boolean) As HQDept
        Dim dbObject = New HQDept With {.ParentList = Me}
        If LoadDefaults = True Then
            dbObject.DtoGUID = Guid.NewGuid
            dbObject.LoadDefaults()
        End If

        Me.Add(dbObject)
        Return dbObject
    End Function

    Public ReadOnly Property Query As HQDeptQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim dataService = m_DataManager.DataService
        Try
            ' Query.DataQuery must be prepared before calling. The list is cleared first, so a
            ' failed call leaves it empty.
            Dim sDtoArr = dataService.GetHQDepts(Query.DataQuery, m_DataManager.UserAuth)
            For Each oneDto In sDtoArr
                NewHQDept(False).LoadDataFromDto(oneDto)
            Next
        Finally
            dataService.Close()
        End Try

    End Sub
    'this is proabably not used since loading is taken care of by the Parent object
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)

        Me.ClearItems()
        Dim dataService = m_DataManager.DataService
        Try
            Dim sDtoArr = dataService.GetHQDeptWithDetails(Id, m_DataManager.UserAuth)
            For Each oneDto In sDtoArr
                NewHQDept(False).LoadDataFromDto(oneDto)
            Next
        Finally
            dataService.Close()
        End Try

    End Sub

    Public Overrides Sub Update()
        Dim dtoCollection As New List(Of dtoHQDept)
        ' Example: with four members, one changed and one inserted, plus two in DeletedItems, four
        ' dtos go to UpdateHQDepts.
        dtoCollection.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtoCollection.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim dataService = m_DataManager.DataService
        Try
            Dim sdtoArr = dataService.UpdateHQDepts(dtoCollection.ToArray, m_DataManager.UserAuth)
            MergeDtos(sdtoArr)
        Finally
            dataService.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A dto marked deleted only clears its entry from DeletedItems. The others update the member
    ''' sharing their DtoGUID, and an unmatched GUID appends a new member.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoHQDept())
        For Each oneDto In dtoList
            With oneDto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(oneDto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first member with this GUID. If none has it, a new member without defaults is
    ''' appended, so the list grows by one.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As HQDept
        Dim rVal As HQDept = Nothing
        Dim sList = (From s In Me Where s.DtoGUID = g Select s)
        If sList IsNot Nothing AndAlso sList.Count > 0 Then
            rVal = sList(0)
        Else
            rVal = NewHQDept(False)
        End If
        Return rVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim s As HQDept = Me.DeletedItems(i)
            If (s.DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As HQDeptCollection
        ' The new collection uses the same DataManager, and each member in it is a GetClone copy.
        Dim newColl As New HQDeptCollection(m_DataManager)
        For Each oneItem In Me
            newColl.Add(oneItem.GetClone())
        Next
        Return newColl
    End Function

End Class
