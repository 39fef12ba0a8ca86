' Holds a bindable, editable list of MinMax rows and keeps it in step with the back end through
' dtoMinMax objects. Loading clears the list and refills it from a query or an id. Update posts
' the changed, inserted and deleted rows and merges what comes back by GUID. Every service call
' uses the EmitterDataService when the DataManager exposes one, and otherwise a PosBeServiceClient
' closed in a Finally block. All data calls read m_DataManager directly, so only a list built with
' the DataManager constructor can load or save.
Imports GalriVik
Imports PosCommon

Public Class MinMaxCollection
    Inherits BindingListView(Of MinMax)

    Private m_QueryHelper As New MinMaxQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so any load or Update fails as soon as it reads it.
    ''' </summary>
    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' A binding add-new creates a row with a new GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewMinMax()
    End Function

    Public Function NewMinMax() As MinMax
        Return NewMinMax(True)
    End Function

    ''' <summary>
    ''' False skips the GUID and defaults because the caller fills the row from a DTO next. The row
    ''' is still parented and added.
    ''' </summary>
    Public Function NewMinMax(ByVal LoadDefaults As Boolean) As MinMax
        Dim dBo As New MinMax
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    ''' <summary>
    ''' Configure this helper before calling LoadDataUsingQuery, which sends its DataQuery.
    ''' </summary>
    ReadOnly Property Query() As MinMaxQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first makes the list hold just this query's rows.
        Me.ClearItems()
        Dim searchResults() As dtoMinMax
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            searchResults = es.GetMinMaxs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                searchResults = ds.GetMinMaxs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        For Each Item As dtoMinMax In searchResults
            NewMinMax(False).LoadDataFromDto(Item)
        Next
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but selects by Id, and each returned DTO becomes a row.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim searchResults() As dtoMinMax
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            searchResults = es.GetMinMaxWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                searchResults = ds.GetMinMaxWithDetails(Id, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        For Each Item As dtoMinMax In searchResults
            NewMinMax(False).LoadDataFromDto(Item)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim SaveList As New List(Of dtoMinMax)
        ' Only rows with changes or marked inserted are sent, followed by every pending delete.
        SaveList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        SaveList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim searchResults() As dtoMinMax
        If es IsNot Nothing Then
            searchResults = es.UpdateMinMaxs(SaveList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                searchResults = ds.UpdateMinMaxs(SaveList.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        MergeDtos(searchResults)
    End Sub

    ''' <summary>
    ''' A returned deleted DTO removes its pending delete. Any other DTO updates the live row with
    ''' its GUID or appends a new row. For example, two edits and one delete return three DTOs,
    ''' giving two refreshed rows and one fewer pending delete when the GUIDs match.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoMinMax())
        For Each dto As dtoMinMax In dtoList
            Dim uDto = dto
            If uDto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(uDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(uDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As MinMax
        Dim theItem As MinMax = Nothing
        Dim List = (From s In Me Where s.DtoGUID = g Select s)
        If List IsNot Nothing AndAlso List.Count > 0 Then
            theItem = List(0)
        Else
            theItem = NewMinMax(False)
        End If
        Return theItem
    End Function
    ''' <summary>
    ''' Stops at the first hit from the end, so at most one entry per GUID is removed.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the live rows and the DataManager only, so pending deletes, the query and the sort
    ''' field start fresh. Items are added with Add, so this method sets no ParentList on them.
    ''' </summary>
    Public Function GetClone() As MinMaxCollection
        Dim cloneItem As New MinMaxCollection(m_DataManager)
        For Each dBo As MinMax In Me
            cloneItem.Add(dBo.GetClone)
        Next
        Return cloneItem
    End Function

End Class
