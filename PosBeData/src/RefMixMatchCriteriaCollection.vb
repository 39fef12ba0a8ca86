' Keeps a bindable list of RefMixMatchCriteria objects in step with the backend by exchanging
' PosCommon DTOs. Every read and write goes through the DataManager's EmitterDataService when it
' is set. Otherwise it goes through a PosBeServiceClient that is closed in a Finally block. Loads
' clear the list and rebuild it, turning each DTO into a member with NewRefMixMatchCriteria(False)
' and LoadDataFromDto. Update sends pending changes, then MergeDtos folds the reply back in by
' DtoGUID.
Imports PosCommon
Imports System.ComponentModel
Public Class RefMixMatchCriteriaCollection
    Inherits GalriVik.BindingListView(Of RefMixMatchCriteria)
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Loading and Update read m_DataManager, so a collection that talks to the backend needs this
    ''' overload; the empty constructor leaves it Nothing.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        MyBase.new()
        m_DataManager = dm
    End Sub

    Private m_QueryHelper As New RefMixMatchCriteriaQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Rows added through the binding list, such as a grid's new row, get a fresh GUID and defaults
    ''' because this routes to the True overload.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefMixMatchCriteria()
    End Function

    Public Function NewRefMixMatchCriteria() As RefMixMatchCriteria
        Return NewRefMixMatchCriteria(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False neither a GUID nor defaults are set, which is how loading and
    ''' merging create members whose state comes from a DTO. ParentList is set before the item joins
    ''' the list.
    ''' </summary>
    Public Function NewRefMixMatchCriteria(LoadDefaults As Boolean) As RefMixMatchCriteria
        Dim RV As New RefMixMatchCriteria
        RV.ParentList = Me
        If LoadDefaults Then
            RV.DtoGUID = System.Guid.NewGuid
            RV.LoadDefaults()
        End If
        Me.Add(RV)
        Return RV
    End Function

    Public ReadOnly Property Query() As RefMixMatchCriteriaQueryHelper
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
    ''' The list is cleared before the service call, so current items and unsaved edits are gone
    ''' even if the call then throws.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoRefMixMatchCriteria
        Dim dmes As EmitterDataService = m_DataManager.EmitterDataService
        ' The emitter result is converted with ToArray so both branches fill the same array.
        If Not dmes Is Nothing Then
            dtos = dmes.GetRefMixMatchCriterias(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ic As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ic.GetRefMixMatchCriterias(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ic.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewRefMixMatchCriteria(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Unlike LoadDataUsingQuery, this always uses the service client, whether or not an
    ''' EmitterDataService is set.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()
        Dim ic As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As PosCommon.dtoRefMixMatchCriteria = Nothing
        Try
            dtos = ic.GetRefMixMatchCriteriaWithDetails(Id, m_DataManager.UserAuth)
        Finally
            ic.Close()
        End Try
        For Each dto In dtos
            Me.NewRefMixMatchCriteria(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Only members with HasChanges or IsInserted are sent, together with every pending deletion,
    ''' in one batch; the reply is merged so the returned values reach the live objects.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefMixMatchCriteria)
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim dtos() As PosCommon.dtoRefMixMatchCriteria
        Dim dmes As EmitterDataService = m_DataManager.EmitterDataService
        If Not dmes Is Nothing Then
            dtos = dmes.UpdateRefMixMatchCriterias(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
        Else
            Dim ic As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = ic.UpdateRefMixMatchCriterias(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ic.Close()
            End Try
        End If
        MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' A DTO flagged IsDeleted drops its pending deletion; any other overwrites the member with the
    ''' same GUID, or adds a new member when no GUID matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefMixMatchCriteria)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' The query runs twice, once for Count and once for the index; if several members share the
    ''' GUID, the first in list order wins.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefMixMatchCriteria
        Dim RV As RefMixMatchCriteria = Nothing
        Dim rl = From s In Me Where s.DtoGUID = g Select s
        If Not rl Is Nothing AndAlso rl.Count > 0 Then
            RV = rl(0)
        Else
            RV = NewRefMixMatchCriteria(False)
        End If
        Return RV
    End Function

    ''' <summary>
    ''' Scans from the end and stops at the first match, so at most one pending deletion per GUID is
    ''' dropped; no match changes nothing.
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
    ''' The clone shares this DataManager and holds copies made by each item's GetClone.
    ''' </summary>
    Public Function GetClone() As RefMixMatchCriteriaCollection
        Dim RV As New RefMixMatchCriteriaCollection(m_DataManager)
        For Each r As RefMixMatchCriteria In Me
            RV.Add(r.GetClone)
        Next
        Return RV
    End Function
End Class
