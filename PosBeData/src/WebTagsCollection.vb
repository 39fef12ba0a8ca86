''' <summary>
''' Holds a bindable list of WebTags objects and moves them to and from a data service as DTOs.
''' Reads and saves go through the DataManager's EmitterDataService when it is set, otherwise
''' through a PosBeServiceClient that is closed after each call. Both load methods clear the list
''' and build one member per returned DTO. Update sends the changed, inserted and deleted members
''' and passes the reply to MergeDtos, which matches DTOs to members by DtoGUID. A DataManager must
''' be supplied through the first constructor before loading or updating.
''' </summary>
Public Class WebTagsCollection
    Inherits GalriVik.BindingListView(Of WebTags)

#Region "Variable Declarations"
    Private m_QueryHelper As New PosCommon.WebTagsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#End Region

#Region " Constructors "
    ''' <summary>
    ''' Every load and save reads its services and UserAuth from this manager, so it must not be
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' With this constructor m_DataManager stays Nothing and has no setter, so any load or Update
    ''' would throw NullReferenceException when it dereferences it.
    ''' </summary>
    Public Sub New()
        'This constructor is provided for when we are deserializing the class.
        'Avoid using it.
    End Sub
#End Region

#Region " Properties "
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
#End Region

#Region "Factory methods"
    ''' <summary>
    ''' Rows added through data binding take the defaulting overload, so they get a fresh GUID and
    ''' default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewWebTags()
    End Function

    Public Function NewWebTags() As WebTags
        Return NewWebTags(True)
    End Function

    ''' <summary>
    ''' Passing False yields a blank member with no GUID assigned here, for callers that fill it
    ''' from a DTO. In both cases the object is already in the list when it is returned.
    ''' </summary>
    Public Function NewWebTags(ByVal LoadDefaults As Boolean) As WebTags
        Dim cDBO As New WebTags
        cDBO.ParentList = Me
        If LoadDefaults = True Then
            cDBO.DtoGUID = System.Guid.NewGuid
            cDBO.LoadDefaults()
        End If
        Me.Add(cDBO)
        Return cDBO
    End Function
#End Region

#Region " Public Methods "
    Public ReadOnly Property Query As PosCommon.WebTagsQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        'Clear out the current list
        Me.ClearItems()

        'Call the service to read the data
        Dim Els = m_DataManager.EmitterDataService
        Dim DtoList As PosCommon.dtoWebTags()
        If Els IsNot Nothing Then
            ' ToArray turns the emitter's result into the same array type the service client
            ' returns, so one loop serves both paths.
            DtoList = Els.GetWebTagss(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            ' Finally closes the client even when the call throws; the exception still propagates,
            ' and the list stays empty after ClearItems.
            Try
                DtoList = Svc.GetWebTagss(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each ThisDto As PosCommon.dtoWebTags In DtoList
            NewWebTags(False).LoadDataFromDto(ThisDto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        'Clear out the current list
        Me.ClearItems()

        'Call the service to read the data
        Dim Els = m_DataManager.EmitterDataService
        Dim DtoList As PosCommon.dtoWebTags()
        If Els IsNot Nothing Then
            DtoList = Els.GetWebTagsWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                ' CInt rounds the Decimal to the nearest integer with ties to even (2.5 becomes
                ' 2), and throws OverflowException beyond the Integer range. The emitter path
                ' receives the Decimal unchanged.
                DtoList = Svc.GetWebTagsWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each ThisDto As PosCommon.dtoWebTags In DtoList
            NewWebTags(False).LoadDataFromDto(ThisDto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim DtoList As New System.Collections.Generic.List(Of PosCommon.dtoWebTags)
        ' Or evaluates both flags for every member. For example, one edited member, one new member
        ' and two deleted items give four DTOs to send, while untouched members send none.
        DtoList.AddRange(Me.Where(Function(s) s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        DtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim Esc = m_DataManager.EmitterDataService
        Dim NewDtoList As PosCommon.dtoWebTags()
        If Esc IsNot Nothing Then
            NewDtoList = Esc.UpdateWebTagss(DtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                NewDtoList = Svc.UpdateWebTagss(DtoList.ToArray, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        'Merge the changes back into the list
        MergeDtos(NewDtoList)

    End Sub

    ''' <summary>
    ''' Deleted DTOs clear their match from DeletedItems. Every other DTO refreshes the member with
    ''' the same GUID or, if none exists, becomes a new member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoWebTags)
        'Merge the changes back into the list
        For Each ThisDto As PosCommon.dtoWebTags In dtoList
            With ThisDto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(ThisDto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As WebTags

        Dim MatchingObj As WebTags = Nothing

        ' The query runs twice, once for Count and once for the index. With duplicate GUIDs the
        ' first member in list order wins.
        Dim BOList = From B As WebTags In Me Where B.DtoGUID = g Select B
        If BOList IsNot Nothing AndAlso BOList.Count > 0 Then
            MatchingObj = BOList(0)
        Else
            MatchingObj = NewWebTags(False)
        End If

        Return MatchingObj

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        ' Walks backwards and stops at the first hit, so only the highest-index item with that
        ' GUID is dropped. No match leaves DeletedItems unchanged.
        For DelIDX = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim ThisDBO As WebTags = Me.DeletedItems(DelIDX)
            If ThisDBO.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(DelIDX)
                Exit For
            End If
        Next

    End Sub

    Public Function GetClone() As WebTagsCollection

        ' The copy shares this DataManager but starts with a fresh query helper and an empty
        ' OrderbyField, and DeletedItems are not carried over.
        Dim RetVal As WebTagsCollection = New WebTagsCollection(m_DataManager)

        For Each ThisBO As WebTags In Me
            RetVal.Add(ThisBO.GetClone)
        Next

        Return RetVal

    End Function
#End Region

End Class
