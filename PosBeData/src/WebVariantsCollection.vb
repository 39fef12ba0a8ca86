''' <summary>
''' Keeps a bindable list of WebVariants objects in step with a data service by exchanging DTOs.
''' Every read or save prefers the DataManager's EmitterDataService and falls back to a
''' PosBeServiceClient, which is closed once its call returns or fails. Loading replaces the whole
''' list with one new member per DTO. Saving collects pending edits, inserts and deletions, sends
''' them in one call, and merges the returned DTOs back by DtoGUID through MergeDtos. Only the
''' constructor that takes a DataManager leaves the object able to load or save.
''' </summary>
Public Class WebVariantsCollection
    Inherits GalriVik.BindingListView(Of WebVariants)

#Region "Variable Declarations"
    Private m_QueryHelper As New PosCommon.WebVariantsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

#End Region

#Region " Constructors "
    ''' <summary>
    ''' The manager supplies EmitterDataService, DataService and UserAuth to every load and save.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager is left Nothing here and no setter exists, so loads and Update would fail with
    ''' NullReferenceException on an instance built this way.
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
    ''' Data-bound additions go through the defaulting overload, so a row created by a grid starts
    ''' with its own new GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewWebVariants()
    End Function

    Public Function NewWebVariants() As WebVariants
        Return NewWebVariants(True)
    End Function

    ''' <summary>
    ''' True prepares a brand-new record with a new GUID and defaults; False leaves the member
    ''' unfilled for a DTO to populate. Either way it is added to the list before being returned, so
    ''' later loading fills the object already in the list.
    ''' </summary>
    Public Function NewWebVariants(ByVal LoadDefaults As Boolean) As WebVariants
        Dim cDBO As New WebVariants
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
    Public ReadOnly Property Query As PosCommon.WebVariantsQueryHelper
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
        Dim DtoList As PosCommon.dtoWebVariants()
        If Els IsNot Nothing Then
            ' The emitter result is copied with ToArray so both branches leave DtoList as the same
            ' array type for the loop below.
            DtoList = Els.GetWebVariantss(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            ' The client is closed in Finally whether or not the call succeeds; a failure
            ' propagates with the list already cleared.
            Try
                DtoList = Svc.GetWebVariantss(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each ThisDto As PosCommon.dtoWebVariants In DtoList
            NewWebVariants(False).LoadDataFromDto(ThisDto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        'Clear out the current list
        Me.ClearItems()

        'Call the service to read the data
        Dim Els = m_DataManager.EmitterDataService
        Dim DtoList As PosCommon.dtoWebVariants()
        If Els IsNot Nothing Then
            DtoList = Els.GetWebVariantsWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                ' Only the service client gets CInt(Id). That conversion rounds half to even (3.5
                ' becomes 4, 4.5 becomes 4) and raises OverflowException outside the Integer
                ' range.
                DtoList = Svc.GetWebVariantsWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each ThisDto As PosCommon.dtoWebVariants In DtoList
            NewWebVariants(False).LoadDataFromDto(ThisDto)
        Next

    End Sub

    Public Overrides Sub Update()

        Dim DtoList As New System.Collections.Generic.List(Of PosCommon.dtoWebVariants)
        ' Members with neither flag set are not sent. Three members, one with changes and one
        ' newly inserted, plus one deleted item, produce three DTOs.
        DtoList.AddRange(Me.Where(Function(s) s.HasChanges = True Or s.IsInserted = True).Select(Function(s) s.GetDto))
        DtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim Esc = m_DataManager.EmitterDataService
        Dim NewDtoList As PosCommon.dtoWebVariants()
        If Esc IsNot Nothing Then
            NewDtoList = Esc.UpdateWebVariantss(DtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                NewDtoList = Svc.UpdateWebVariantss(DtoList.ToArray, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        'Merge the changes back into the list
        MergeDtos(NewDtoList)

    End Sub

    ''' <summary>
    ''' The reply drives the merge: a DTO flagged IsDeleted removes its item from DeletedItems, and
    ''' any other DTO is loaded into the member with the matching GUID, which is created if absent.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoWebVariants)
        'Merge the changes back into the list
        For Each ThisDto As PosCommon.dtoWebVariants In dtoList
            With ThisDto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(ThisDto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As WebVariants

        Dim MatchingObj As WebVariants = Nothing

        ' Count enumerates the whole query and the index enumerates it again. If several members
        ' share the GUID, the earliest one is used.
        Dim BOList = From B As WebVariants In Me Where B.DtoGUID = g Select B
        If BOList IsNot Nothing AndAlso BOList.Count > 0 Then
            MatchingObj = BOList(0)
        Else
            MatchingObj = NewWebVariants(False)
        End If

        Return MatchingObj

    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        ' Iterating from the end keeps indexes valid after RemoveAt, and Exit For means at most
        ' one matching item is removed per call.
        For DelIDX = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim ThisDBO As WebVariants = Me.DeletedItems(DelIDX)
            If ThisDBO.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(DelIDX)
                Exit For
            End If
        Next

    End Sub

    Public Function GetClone() As WebVariantsCollection

        ' Items are copied with GetClone and added directly; the copy gets a new query helper, an
        ' empty OrderbyField and none of the DeletedItems.
        Dim RetVal As WebVariantsCollection = New WebVariantsCollection(m_DataManager)

        For Each ThisBO As WebVariants In Me
            RetVal.Add(ThisBO.GetClone)
        Next

        Return RetVal

    End Function
#End Region

End Class
