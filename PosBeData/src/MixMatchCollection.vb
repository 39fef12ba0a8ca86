' Manages a bindable list of MixMatch rows that is filled from, and saved to, the back end as
' dtoMixMatch objects. Both load methods empty the list and then create one row per returned DTO.
' Update gathers the modified, new and deleted rows into one batch and folds the server's reply
' back in by GUID through MergeDtos. Calls go to the EmitterDataService if the DataManager has
' one, and otherwise to a PosBeServiceClient that is closed whether or not the call succeeds.
' Because m_DataManager is read directly, the list must be built with a DataManager before it
' loads or saves.
Imports GalriVik
Imports PosCommon

Public Class MixMatchCollection
    Inherits BindingListView(Of MixMatch)

    Private m_QueryHelper As New MixMatchQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' No DataManager is stored here, so this instance cannot load or update.
    ''' </summary>
    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' New rows coming from a bound control receive defaults and a new GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewMixMatch()
    End Function

    Public Function NewMixMatch() As MixMatch
        Return NewMixMatch(True)
    End Function

    ''' <summary>
    ''' With True the row gets its own GUID and defaults. With False both are left for
    ''' LoadDataFromDto, which each caller in this class runs right after.
    ''' </summary>
    Public Function NewMixMatch(ByVal LoadDefaults As Boolean) As MixMatch
        Dim dBo As New MixMatch
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    ''' <summary>
    ''' The DataQuery of this helper selects the rows in LoadDataUsingQuery.
    ''' </summary>
    ReadOnly Property Query() As MixMatchQueryHelper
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
        ' The list is emptied first, so repeated loads do not accumulate rows.
        Me.ClearItems()
        Dim searchResults() As dtoMixMatch
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            searchResults = es.GetMixMatchs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            ' Closing in Finally releases the client even on error. The error reaches the caller
            ' after the list was already cleared.
            Try
                searchResults = ds.GetMixMatchs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        For Each Item As dtoMixMatch In searchResults
            NewMixMatch(False).LoadDataFromDto(Item)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim searchResults() As dtoMixMatch
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            searchResults = es.GetMixMatchWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                searchResults = ds.GetMixMatchWithDetails(Id, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        For Each Item As dtoMixMatch In searchResults
            NewMixMatch(False).LoadDataFromDto(Item)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim SaveList As New List(Of dtoMixMatch)
        ' Rows needing no save are filtered out, and deleted rows follow as DTOs.
        SaveList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        SaveList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim searchResults() As dtoMixMatch
        If es IsNot Nothing Then
            searchResults = es.UpdateMixMatchs(SaveList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                searchResults = ds.UpdateMixMatchs(SaveList.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        MergeDtos(searchResults)
    End Sub

    ''' <summary>
    ''' Deleted DTOs clear their entry from DeletedItems. The rest are loaded into the live row with
    ''' a matching GUID, or into a newly appended row when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoMixMatch())
        For Each dto As dtoMixMatch In dtoList
            Dim uDto = dto
            If uDto.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(uDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(uDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the first row with this GUID in list order. If none exists, a row without defaults
    ''' is appended.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As MixMatch
        Dim theItem As MixMatch = Nothing
        Dim List = (From s In Me Where s.DtoGUID = g Select s)
        If List IsNot Nothing AndAlso List.Count > 0 Then
            theItem = List(0)
        Else
            theItem = NewMixMatch(False)
        End If
        Return theItem
    End Function
    ''' <summary>
    ''' Searches from the last entry backward and removes a single match, then stops.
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
    ''' The clone shares the DataManager and copies each live row. Pending deletes, the query and
    ''' the sort field are not copied.
    ''' </summary>
    Public Function GetClone() As MixMatchCollection
        Dim cloneItem As New MixMatchCollection(m_DataManager)
        For Each dBo As MixMatch In Me
            cloneItem.Add(dBo.GetClone)
        Next
        Return cloneItem
    End Function

End Class
