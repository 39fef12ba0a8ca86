''' <summary>
''' Holds the MixMatchCriteria rows of one list, fills them from a data service and writes changes
''' back in a single batch. Loading clears the list, fetches DTOs by the configured query or by an
''' Id, and turns each DTO into a member created without defaults. Update sends the changed,
''' inserted and deleted members, then MergeDtos folds the service's returned DTOs back in, matching
''' them by DtoGUID. Each service call prefers the DataManager's EmitterDataService and otherwise
''' uses DataService, which it closes afterward.
''' </summary>
Public Class MixMatchCriteriaCollection
    Inherits GalriVik.BindingListView(Of MixMatchCriteria)

    Private m_QueryHelper As New PosCommon.MixMatchCriteriaQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentMixMatch As MixMatch
#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As MixMatch)
        m_ParentMixMatch = parentO
    End Sub
    Public Sub New()

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataManager() As DataManager
        Get
            ' Falls back to the parent's DataManager.
            If m_DataManager Is Nothing Then
                ' A list built with the parameterless constructor has neither field set, so it
                ' needs one of the other constructors before anything reads this property.
                Return m_ParentMixMatch.ParentList.DataManager

            Else
                Return m_DataManager
            End If
        End Get

    End Property

#End Region
#Region "Methods"

    Protected Overloads Overrides Function AddNewCore() As Object
        ' Sends the base list's AddNew path through NewMixMatchCriteria, so items created that way
        ' get a fresh GUID and defaults and are already in the list.
        Return NewMixMatchCriteria()

    End Function

    Public Function NewMixMatchCriteria() As MixMatchCriteria
        Return NewMixMatchCriteria(True)

    End Function

    Public Function NewMixMatchCriteria(LoadDefaults As Boolean) As MixMatchCriteria
        ' With LoadDefaults False, no GUID or defaults are set; the load and merge paths use that
        ' form and then fill the item from a DTO. In both cases the item is added before it is
        ' returned, so callers must not add it again.
        Dim newObj As MixMatchCriteria = New MixMatchCriteria()
        newObj.ParentList = Me
        If LoadDefaults Then
            newObj.DtoGUID = Guid.NewGuid
            newObj.LoadDefaults()
        End If
        Me.Add(newObj)
        Return newObj
    End Function
    Public ReadOnly Property Query As PosCommon.MixMatchCriteriaQueryHelper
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
        ' The list is cleared before the fetch, so a failed call leaves it empty rather than
        ' holding its old rows.
        Me.ClearItems()
        Dim jMMCs As PosCommon.dtoMixMatchCriteria()
        If DataManager.EmitterDataService IsNot Nothing Then
            jMMCs = DataManager.EmitterDataService.GetMixMatchCriterias(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    jMMCs = .GetMixMatchCriterias(Me.Query.DataQuery, DataManager.UserAuth)
                Finally
                    ' Finally closes DataService even when the call throws; the EmitterDataService
                    ' branch closes nothing.
                    .Close()
                End Try
            End With
        End If

        For Each j As PosCommon.dtoMixMatchCriteria In jMMCs
            ' Loaded rows skip LoadDefaults, so no fresh GUID or default values are produced for
            ' them.
            Me.NewMixMatchCriteria(False).LoadDataFromDto(j)
        Next
    End Sub


    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim jMMCs As PosCommon.dtoMixMatchCriteria()
        If DataManager.EmitterDataService IsNot Nothing Then
            jMMCs = DataManager.EmitterDataService.GetMixMatchCriteriaWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    jMMCs = .GetMixMatchCriteriaWithDetails(Id, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each j As PosCommon.dtoMixMatchCriteria In jMMCs
            NewMixMatchCriteria(False).LoadDataFromDto(j)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim d As New List(Of PosCommon.dtoMixMatchCriteria)
        ' Only members flagged HasChanges or IsInserted go out, plus every DeletedItems entry, so
        ' an unchanged list still makes one call with an empty array.
        d.AddRange(From s As MixMatchCriteria In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        d.AddRange(From dBo As MixMatchCriteria In DeletedItems Select dBo.GetDto)
        Dim js() As PosCommon.dtoMixMatchCriteria
        If DataManager.EmitterDataService IsNot Nothing Then
            js = DataManager.EmitterDataService.UpdateMixMatchCriterias(d.ToArray, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    js = .UpdateMixMatchCriterias(d.ToArray, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(js)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoMixMatchCriteria)
        For Each dto As PosCommon.dtoMixMatchCriteria In dtoList
            With dto
                If .IsDeleted Then
                    ' Dropping the entry from DeletedItems keeps the next Update from sending that
                    ' deletion again.
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' Any other DTO refreshes the member with the same DtoGUID, and a GUID that no
                    ' member has is appended as a new member.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As MixMatchCriteria
        Dim j As MixMatchCriteria = Nothing
        Dim Q = From s As MixMatchCriteria In Me Where s.DtoGUID = g Select s
        ' If several members share the GUID, the first in list order is returned.
        If Q IsNot Nothing AndAlso Q.Count > 0 Then
            j = Q(0)
        Else
            j = NewMixMatchCriteria(False)
        End If
        Return j
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        Dim i As Integer

        ' Walks backward and removes only the last entry with that GUID; an unknown GUID leaves
        ' DeletedItems unchanged.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' m_DataManager and m_ParentMixMatch are carried over, so a clone of a MixMatch-owned list
    ''' still finds its DataManager. The query helper and order field start fresh.
    ''' </summary>
    Public Function GetClone() As MixMatchCriteriaCollection
        Dim l As New MixMatchCriteriaCollection(m_DataManager)
        l.m_ParentMixMatch = m_ParentMixMatch
        For Each j As MixMatchCriteria In Me
            ' Clones are added with Add, not NewMixMatchCriteria, so this method sets neither
            ' their ParentList nor a new GUID.
            l.Add(j.GetClone)
        Next
        Return l
    End Function

#End Region

End Class
