' Keeps a bindable list of scale batches and syncs it with the back end as DTOs, using the
' DataManager passed in at construction. Loading empties the list and then rebuilds it through the
' factory, one batch per DTO. Update gathers changed, inserted and deleted batches into one call,
' and MergeDtos applies the returned DTOs by DtoGUID. Each call goes to EmitterDataService when
' the manager has one, and otherwise to a PosBeServiceClient closed in a Finally block. GetClone
' copies each batch into a new list bound to the same manager.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class ScaleBatchCollection
    Inherits BindingListView(Of ScaleBatch)
#Region "Constructors"
    ''' <summary>
    ''' Supplies the manager every load and update reads; the empty constructor leaves it Nothing.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        MyBase.New()

        m_DataManager = dm

    End Sub
    Public Sub New()
        MyBase.New()

    End Sub

#End Region 'Constructors

#Region "Properties"
    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
#End Region  'Properties

#Region "Methods"

#Region "Factory Methods"

    ''' <summary>
    ''' Lets a bound grid's new row come from the factory with defaults and a new GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewScaleBatch()
    End Function

    Public Function NewScaleBatch() As ScaleBatch
        Return Me.NewScaleBatch(True)
    End Function

    ''' <summary>
    ''' Parent and list membership are set for every batch; GUID and defaults only when LoadDefaults
    ''' is True, since DTO-filled batches get them from the DTO.
    ''' </summary>
    Public Function NewScaleBatch(ByVal LoadDefaults As Boolean) As ScaleBatch
        Dim o As New ScaleBatch
        o.ParentList = Me
        If LoadDefaults Then
			o.DtoGUID = Guid.NewGuid
			o.LoadDefaults()
        End If
		Me.Add(o)
        Return o
    End Function

#End Region  'Factory Methods

#Region "Load"
    Private m_QueryHelper As New ScaleBatchQueryHelper
    Public ReadOnly Property Query As ScaleBatchQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Private m_OrderByField As String = ""
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set
            m_OrderByField = Value
        End Set
    End Property

    ''' <summary>
    ''' The list is cleared before fetching, so an exception leaves it empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList As dtoScaleBatch()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetScaleBatchs(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetScaleBatchs(Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' Each DTO becomes a new batch with no defaults applied before LoadDataFromDto runs.
        For Each dto In dtoList
            Me.NewScaleBatch(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region 'Load

#Region "Load With Details"
    ''' <summary>
    ''' Same as LoadDataUsingQuery but selects batches by Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoScaleBatch()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetScaleBatchWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = Svc.GetScaleBatchWithDetails(Id, DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each dto In dtoList
            NewScaleBatch(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region ' Load With Details 

#Region "Update"
    ''' <summary>
    ''' Sends one batch of DTOs; for example one inserted batch plus two pending deletions makes
    ''' three DTOs, and the reply is merged by GUID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim res As dtoScaleBatch()
        Dim UpdateDtoList As New List(Of dtoScaleBatch)
        UpdateDtoList.AddRange(From s As ScaleBatch In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        UpdateDtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            res = eds.UpdateScaleBatchs(UpdateDtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                res = svc.UpdateScaleBatchs(UpdateDtoList.ToArray, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        Me.MergeDtos(res)
    End Sub
#End Region

#Region "MergeDtos"
    ''' <summary>
    ''' A deleted DTO removes its pending deletion; every other DTO updates the batch with that GUID
    ''' or appends a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoScaleBatch())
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
#End Region

#Region "GetMatchingOrNewMemberByGUID"
    ''' <summary>
    ''' Takes the first batch in list order with DtoGUID g, else appends an undefaulted batch for
    ''' the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As ScaleBatch
        Dim o As ScaleBatch = Nothing
        Dim MatchingMembers = From s As ScaleBatch In Me Where s.DtoGUID = g Select s
        If MatchingMembers IsNot Nothing AndAlso MatchingMembers.Count > 0 Then
            o = MatchingMembers.ElementAt(0)
        Else
            o = Me.NewScaleBatch(False)
        End If
        Return o
    End Function

    ''' <summary>
    ''' Backward scan keeps indexes valid after RemoveAt; returning at the first hit removes only
    ''' one entry per GUID.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For ix As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(ix).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(ix)
                Return
            End If
        Next
    End Sub
#End Region

#Region "GetClone"
    ''' <summary>
    ''' Batches are cloned one by one and added with Add rather than the factory, so this code sets
    ''' no ParentList on them; the new list shares the same DataManager.
    ''' </summary>
    Public Function GetClone() As ScaleBatchCollection
        Dim NewCollection As New ScaleBatchCollection(m_DataManager)
        For Each item As ScaleBatch In Me
            NewCollection.Add(item.GetClone)
        Next

        Return NewCollection

    End Function
#End Region

#End Region ' Methods

End Class
