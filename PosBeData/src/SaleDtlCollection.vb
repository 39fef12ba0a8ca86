' Holds the line items of a sale as a bindable list and moves them to and from the back end as
' DTOs. A load empties the list and then builds one item per returned DTO through the factory.
' Update sends changed, inserted and deleted items in one batch and folds the returned DTOs back
' through MergeDtos, matching them by DtoGUID. Each data call goes to the in-process
' EmitterDataService when DataManager has one, and otherwise to a PosBeServiceClient that is
' closed after the call. The manager comes either from the constructor or from the parent V_Sale's
' list, so one of those must be set before any load or update.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class SaleDtlCollection
    Inherits BindingListView(Of SaleDtl)
#Region "Constructors"
    ''' <summary>
    ''' Used for a list that stands alone; DataManager then returns dm directly.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        MyBase.New()

        m_DataManager = dm

    End Sub

    ''' <summary>
    ''' Used for a list owned by a sale; DataManager is then read through parentO.ParentList on
    ''' every access, not cached.
    ''' </summary>
    Public Sub New(ByVal parentO As V_Sale)
        MyBase.New()
        m_ParentV_Sale = parentO
    End Sub
    Public Sub New()
        MyBase.New()

    End Sub

#End Region 'Constructors

#Region "Properties"
    Private m_DataManager As DataManager
    Private m_ParentV_Sale As V_Sale

    ''' <summary>
    ''' Prefers the manager given to the constructor and falls back to the parent sale's list, so a
    ''' list built with the empty constructor has neither source.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return Me.m_ParentV_Sale.ParentList.DataManager
            Else
                Return m_DataManager
            End If

        End Get
    End Property
#End Region  'Properties

#Region "Methods"

#Region "Factory Methods"

    ''' <summary>
    ''' Routes a bound grid's add-new row through the factory, so the new line gets defaults and a
    ''' fresh GUID like any other new item.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewSaleDtl()
    End Function

    Public Function NewSaleDtl() As SaleDtl
        Return Me.NewSaleDtl(True)
    End Function

    ''' <summary>
    ''' Every item is parented and appended here. With LoadDefaults False no GUID or defaults are
    ''' set, because the load and merge paths fill the item from a DTO straight after.
    ''' </summary>
    Public Function NewSaleDtl(ByVal LoadDefaults As Boolean) As SaleDtl
        Dim o As New SaleDtl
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
    Private m_QueryHelper As New SaleDtlQueryHelper
    Public ReadOnly Property Query As SaleDtlQueryHelper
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
    ''' Replaces the contents with the rows matching Query.DataQuery; the list is emptied before the
    ''' call, so if the call throws the list stays empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList As dtoSaleDtl()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetSaleDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetSaleDtls(Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' Items are built without defaults so that only the DTO's values end up in them.
        For Each dto In dtoList
            Me.NewSaleDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region 'Load

#Region "Load With Details"
    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but the rows are chosen by Id rather than by the query
    ''' helper.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoSaleDtl()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetSaleDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = Svc.GetSaleDtlWithDetails(Id, DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each dto In dtoList
            NewSaleDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region ' Load With Details 

#Region "Update"
    ''' <summary>
    ''' For example, two edited lines, one new line and one deleted line send four DTOs in a single
    ''' call; whatever comes back is merged by GUID.
    ''' </summary>
    Public Overrides Sub Update()
        Dim res As dtoSaleDtl()
        Dim UpdateDtoList As New List(Of dtoSaleDtl)
        UpdateDtoList.AddRange(From s As SaleDtl In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        UpdateDtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            res = eds.UpdateSaleDtls(UpdateDtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                res = svc.UpdateSaleDtls(UpdateDtoList.ToArray, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        Me.MergeDtos(res)
    End Sub
#End Region

#Region "MergeDtos"
    ''' <summary>
    ''' A deleted DTO confirms a removal, so its entry leaves DeletedItems; any other DTO refreshes
    ''' the item with its GUID, or becomes a new item if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoSaleDtl())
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
    ''' Returns the first item in list order whose DtoGUID equals g; when none does, an undefaulted
    ''' item is appended and returned for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As SaleDtl
        Dim o As SaleDtl = Nothing
        Dim MatchingMembers = From s As SaleDtl In Me Where s.DtoGUID = g Select s
        If MatchingMembers IsNot Nothing AndAlso MatchingMembers.Count > 0 Then
            o = MatchingMembers.ElementAt(0)
        Else
            o = Me.NewSaleDtl(False)
        End If
        Return o
    End Function

    ''' <summary>
    ''' Scans from the end so RemoveAt shifts no unvisited entry, and stops at the first hit, so one
    ''' call removes at most one entry for a GUID.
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
    Public Function GetClone() As SaleDtlCollection
        ' The clone shares DataManager, or the parent sale it falls back to. Items are added with
        ' Add rather than the factory, so this code sets no ParentList on them.
        Dim NewCollection As New SaleDtlCollection(m_DataManager)
        ' Set directly because no constructor accepts both a manager and a parent sale.
        NewCollection.m_ParentV_Sale = m_ParentV_Sale
        For Each item As SaleDtl In Me
            NewCollection.Add(item.GetClone)
        Next

        Return NewCollection

    End Function
#End Region

#End Region ' Methods

End Class
