' Keeps a bindable list of per-date sales totals and loads and saves it as DTOs through the
' DataManager given at construction. A load empties the list and then creates one row per DTO
' through the factory. Update batches changed, inserted and deleted rows into one call and merges
' the returned DTOs by DtoGUID. Each call uses EmitterDataService when the manager has one, and
' otherwise a PosBeServiceClient that is always closed afterwards, even when the call throws.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class SalesSumByDateCollection
    Inherits BindingListView(Of SalesSumByDate)
#Region "Constructors"
    ''' <summary>
    ''' The only constructor that sets a manager; a list made with the empty constructor has
    ''' DataManager as Nothing, so its loads and updates cannot reach either service.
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
    ''' Makes add-new from a bound control produce a defaulted row with its own GUID.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewSalesSumByDate()
    End Function

    Public Function NewSalesSumByDate() As SalesSumByDate
        Return Me.NewSalesSumByDate(True)
    End Function

    ''' <summary>
    ''' All rows join the list here with ParentList set; defaults and a new GUID are applied only
    ''' when LoadDefaults is True, since rows filled from DTOs take both from the DTO.
    ''' </summary>
    Public Function NewSalesSumByDate(ByVal LoadDefaults As Boolean) As SalesSumByDate
        Dim o As New SalesSumByDate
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
    Private m_QueryHelper As New SalesSumByDateQueryHelper
    Public ReadOnly Property Query As SalesSumByDateQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Private m_OrderByField As String = "Sale_DT"
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set
            m_OrderByField = Value
        End Set
    End Property

    ''' <summary>
    ''' Clears first, so a failing call leaves an empty list rather than the old rows.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList As dtoSalesSumByDate()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            ' The emitter returns a sequence that is turned into an array so both branches feed
            ' the same loop.
            dtoList = eds.GetSalesSumByDates(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetSalesSumByDates(Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each dto In dtoList
            Me.NewSalesSumByDate(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region 'Load

#Region "Load With Details"
    ''' <summary>
    ''' Mirrors LoadDataUsingQuery with rows selected by Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoSalesSumByDate()
        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetSalesSumByDateWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = Svc.GetSalesSumByDateWithDetails(Id, DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each dto In dtoList
            NewSalesSumByDate(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region ' Load With Details 

#Region "Update"
    ''' <summary>
    ''' Rows neither changed nor inserted are left out; for example three unchanged rows and one
    ''' removed row send a single DTO.
    ''' </summary>
    Public Overrides Sub Update()
        Dim res As dtoSalesSumByDate()
        Dim UpdateDtoList As New List(Of dtoSalesSumByDate)
        UpdateDtoList.AddRange(From s As SalesSumByDate In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        UpdateDtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eds As EmitterDataService = DataManager.EmitterDataService
        If eds IsNot Nothing Then
            res = eds.UpdateSalesSumByDates(UpdateDtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                res = svc.UpdateSalesSumByDates(UpdateDtoList.ToArray, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If


        Me.MergeDtos(res)
    End Sub
#End Region

#Region "MergeDtos"
    ''' <summary>
    ''' Deleted results only clear the pending deletion; the rest overwrite or append rows by GUID,
    ''' so a returned row with an unknown GUID is added.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoSalesSumByDate())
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
    ''' Only the first match in list order is used if several rows share a GUID.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As SalesSumByDate
        Dim o As SalesSumByDate = Nothing
        Dim MatchingMembers = From s As SalesSumByDate In Me Where s.DtoGUID = g Select s
        If MatchingMembers IsNot Nothing AndAlso MatchingMembers.Count > 0 Then
            o = MatchingMembers.ElementAt(0)
        Else
            o = Me.NewSalesSumByDate(False)
        End If
        Return o
    End Function

    ''' <summary>
    ''' Walks backwards and returns after the first match, removing a single pending deletion per
    ''' GUID.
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

#End Region ' Methods

End Class
