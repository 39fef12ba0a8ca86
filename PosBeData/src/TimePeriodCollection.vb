' Keeps a bindable list of time periods in step with a data service by way of DTOs.
' LoadDataUsingQuery clears the list and rebuilds it from the DTOs matching the Query criteria,
' fetched through the emitter service if DataManager offers one and otherwise through DataService.
' Update sends pending inserts, edits and deletions, then MergeDtos applies the returned DTOs by
' GUID. Each data call goes through the DataManager passed to the constructor.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Public Class TimePeriodCollection
    Inherits BindingListView(Of TimePeriod)


    Private m_QueryHelper As New PosCommon.TimePeriodQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Supplies the data services and UserAuth for every fetch and update; it stays Nothing when
    ''' the parameterless constructor is used.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
        ' Code generated for development purposes only. This constructor should
        ' not be used in production apps.
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items created by the binding AddNew call go through NewTimePeriod, so they get a new GUID
    ''' and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTimePeriod()
    End Function

    Public Function NewTimePeriod() As TimePeriod
        Return NewTimePeriod(True)
    End Function

    ''' <summary>
    ''' True assigns a fresh GUID and loads defaults; False leaves both for a later LoadDataFromDto.
    ''' The item is parented and appended here, so the caller gets an object already in the list.
    ''' </summary>
    Public Function NewTimePeriod(LoadDefaults As Boolean) As TimePeriod
        Dim newObject As TimePeriod = New TimePeriod()
        newObject.ParentList = Me
        If LoadDefaults Then
            newObject.DtoGUID = System.Guid.NewGuid()
            newObject.LoadDefaults()
        End If

        Me.Add(newObject)

        Return newObject
    End Function
    Public ReadOnly Property Query As TimePeriodQueryHelper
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
        Dim dtoList As dtoTimePeriod()
        Dim dataSrv As EmitterDataService = m_DataManager.EmitterDataService
        ' The DataService branch closes the service in Finally, whether or not the fetch succeeds;
        ' the emitter branch converts its IEnumerable result to an array.
        If dataSrv Is Nothing Then
            With m_DataManager.DataService
                Try
                    dtoList = .GetTimePeriods(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        Else
            Dim list As IEnumerable(Of dtoTimePeriod) = dataSrv.GetTimePeriods(Me.Query.DataQuery, m_DataManager.UserAuth)
            dtoList = list.ToArray()
        End If

        For Each dto As dtoTimePeriod In dtoList
            ' Defaults are skipped because each member is filled straight from its DTO.
            Dim bo As TimePeriod = NewTimePeriod(False)
            bo.LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoTimePeriod)
        ' Unchanged members are left out: with four members of which two are edited, plus two
        ' deleted items, four DTOs are sent.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto()))

        Dim dtos As dtoTimePeriod()
        Dim dataSrv As EmitterDataService = m_DataManager.EmitterDataService
        If dataSrv Is Nothing Then
            With m_DataManager.DataService
                Try
                    dtos = .UpdateTimePeriods(dtoList.ToArray(), m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With

        Else
            Dim list As IEnumerable(Of dtoTimePeriod) = dataSrv.UpdateTimePeriods(dtoList.ToArray(), m_DataManager.UserAuth)
            dtos = list.ToArray()
        End If
        Me.MergeDtos(dtos)
    End Sub
    ''' <summary>
    ''' Deleted DTOs clear their entry from DeletedItems; the rest update the member with a matching
    ''' GUID, or a member appended for it.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoTimePeriod())
        For Each dto As dtoTimePeriod In dtoList
            Dim d As dtoTimePeriod = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)
            Else
                Dim bo As TimePeriod = GetMatchingOrNewMemberByGUID(d.DtoGUID)
                bo.LoadDataFromDto(dto)

            End If
        Next

    End Sub

    ''' <summary>
    ''' First match by DtoGUID wins; when nothing matches, a blank member is appended and returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As TimePeriod
        Dim current As TimePeriod = Nothing
        Dim it = From s In Me Where s.DtoGUID = g Select s

        If it IsNot Nothing AndAlso it.Count > 0 Then
            current = it(0)
        Else
            current = NewTimePeriod(False)

        End If
        Return current
    End Function

    ''' <summary>
    ''' Scans backward and returns after one removal, so duplicates beyond the last match stay in
    ''' DeletedItems.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' The copy shares this DataManager, gets a new Query helper and empty OrderbyField, and holds
    ''' per-item clones added directly.
    ''' </summary>
    Public Function GetClone() As TimePeriodCollection

        Dim cloneObject As New TimePeriodCollection(m_DataManager)
        For Each item As TimePeriod In Me
            cloneObject.Add(item.GetClone())
        Next
        Return cloneObject
    End Function
End Class
