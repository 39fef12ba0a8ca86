Imports System.Linq
Imports PosCommon
Imports System.Text.RegularExpressions
Imports GalriVik
Imports System.ServiceModel
Imports System.Security
Imports System.Security.Cryptography
Imports System.ComponentModel

#Region "---------------------  InventoryAdjust  ----------------------"

''' <summary>
''' List of stock adjustments that loads, saves and merges its members through the data service,
''' keyed by DtoGUID.
''' </summary>
Public Class InventoryAdjustCollection
    Inherits BindingListView(Of InventoryAdjust)

    Private m_QueryHelper As New PosCommon.InventoryAdjustQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager

        End Get

    End Property


    ''' <summary>
    ''' Rows added through binding always get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewInventoryAdjust()
    End Function

    Public Function NewInventoryAdjust() As InventoryAdjust
        Return NewInventoryAdjust(True)
    End Function

    Public Function NewInventoryAdjust(ByVal LoadDefaults As Boolean) As InventoryAdjust
        Dim item As InventoryAdjust = New InventoryAdjust()

        ' set the list reference in the new object
        item.ParentList = Me
        ' With False no GUID is assigned and no defaults are loaded; the load and merge paths pass
        ' False and then call LoadDataFromDto.
        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If

        ' Every call appends to this list, whichever way LoadDefaults is set.
        Me.Add(item)
        Return item
    End Function


#Region "Query Support"
    Public ReadOnly Property Query() As InventoryAdjustQueryHelper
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

    Public Sub LoadDataUsingQuery()
        ' remove any items in the list
        ' as we are doing a full query of the database.
        Me.ClearItems()

        ' The emitter service is used when present; otherwise the WCF client from DataManager is
        ' called and then closed.
        Dim eds = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoInventoryAdjust
        If eds IsNot Nothing Then
            dtoList = eds.GetInventoryAdjusts(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ts As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ts.GetInventoryAdjusts(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ts.Close()
            End Try
        End If

        ' The list was cleared first, so an empty result leaves it empty.
        For Each dto In dtoList
            Dim newDBO As InventoryAdjust = Me.NewInventoryAdjust(False)
            newDBO.LoadDataFromDto(dto)

        Next
    End Sub
#End Region

    ' load the collection with all the data for all the child objects
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ' remove any items in the list
        ' as we are doing a full query of the database.
        Me.ClearItems()

        Dim eds = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoInventoryAdjust
        If eds IsNot Nothing Then
            dtoList = eds.GetInventoryAdjustWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ts As PosBeServiceClient = m_DataManager.DataService
            ' CInt rounds a fractional Id to the nearest even integer, so 2.5 becomes 2 and 3.5
            ' becomes 4, and values outside the Int32 range throw OverflowException; the emitter
            ' path passes the Decimal unchanged.
            Try
                dtoList = ts.GetInventoryAdjustWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                ts.Close()
            End Try
        End If
        For Each dto In dtoList
            Dim newDBO As InventoryAdjust = Me.NewInventoryAdjust(False)
            newDBO.LoadDataFromDto(dto)

        Next

    End Sub

    Public Overrides Sub Update()
        Dim uplist As New List(Of dtoInventoryAdjust)
        ' Changed or inserted members and all deleted items go out in one batch; unchanged members
        ' are not sent.
        uplist.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        uplist.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))

        Dim eds = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoInventoryAdjust
        If eds IsNot Nothing Then
            dtoList = eds.UpdateInventoryAdjusts(uplist.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ts As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ts.UpdateInventoryAdjusts(uplist.ToArray, m_DataManager.UserAuth)
            Finally
                ts.Close()
            End Try
        End If
        ' Results are matched back by DtoGUID, so the GUIDs sent must be the ones the service
        ' returns.
        MergeDtos(dtoList)

    End Sub


    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoInventoryAdjust)

        For Each dto In dtoList
            With dto
                ' A returned dto marked deleted only drops the matching entry from DeletedItems;
                ' it never adds a member.
                If .IsDeleted() Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dBo As InventoryAdjust = Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                    dBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ' return the member matching on a GUID
    ' This is used when loading the data returned from an update call
    ' This resolves any duplicate updates if they are made
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As InventoryAdjust


        Dim result As InventoryAdjust = Nothing
        ' The first member in list order with this GUID wins; if there is none, a new member
        ' without defaults is appended, so every non-deleted returned dto ends up in the list.
        Dim q = From s In Me Where s.DtoGUID = g Select s
        If q IsNot Nothing AndAlso q.Count > 0 Then
            result = q(0)
        Else
            result = Me.NewInventoryAdjust(False)
        End If

        Return result

    End Function

    ' remove any records from the deleted collection that match the incoming GUID.
    ' This is called when we are processing the merge list,
    ' But the record has actually been deleted 
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        Dim idx As Integer
        ' Scanning backwards and returning on the first hit removes only the last deleted entry
        ' with this GUID; if none matches, nothing changes.
        For idx = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(idx).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(idx)
                Return
            End If
        Next
    End Sub


    Public Function GetClone() As InventoryAdjustCollection
        ' The clone shares the DataManager; items are added with Add rather than the New method,
        ' and DeletedItems are not copied.
        Dim clone As New InventoryAdjustCollection(m_DataManager)
        For Each f In Me
            clone.Add(f.GetClone)
        Next
        Return clone
    End Function


End Class

''' <summary>
''' List of adjustment line details; it takes its DataManager either directly or through the parent
''' adjustment's list.
''' </summary>
Public Class InventoryAdjustDtlCollection
    Inherits BindingListView(Of InventoryAdjustDtl)

    Private m_QueryHelper As New PosCommon.InventoryAdjustDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Private m_ParentInventoryAdjust As InventoryAdjust

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New(ByVal parentO As InventoryAdjust)
        m_ParentInventoryAdjust = parentO
    End Sub

    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get

            ' With no DataManager given, this relies on the parent and its ParentList being set;
            ' the parameterless constructor leaves both unset.
            If m_DataManager Is Nothing Then
                Return m_ParentInventoryAdjust.ParentList.DataManager
            Else
                Return m_DataManager
            End If

        End Get

    End Property


    ''' <summary>
    ''' Rows added through binding always get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewInventoryAdjustDtl()
    End Function

    Public Function NewInventoryAdjustDtl() As InventoryAdjustDtl
        Return NewInventoryAdjustDtl(True)
    End Function

    Public Function NewInventoryAdjustDtl(ByVal LoadDefaults As Boolean) As InventoryAdjustDtl
        Dim item As InventoryAdjustDtl = New InventoryAdjustDtl()

        ' set the list reference in the new object
        item.ParentList = Me
        ' With False no GUID is assigned and no defaults are loaded; the load and merge paths pass
        ' False and then call LoadDataFromDto.
        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If

        Me.Add(item)
        Return item
    End Function


#Region "Query Support"
    Public ReadOnly Property Query() As InventoryAdjustDtlQueryHelper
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

    Public Sub LoadDataUsingQuery()
        ' remove any items in the list
        ' as we are doing a full query of the database.
        Me.ClearItems()

        Dim eds = DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoInventoryAdjustDtl
        If eds IsNot Nothing Then
            dtoList = eds.GetInventoryAdjustDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim ts As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = ts.GetInventoryAdjustDtls(Query.DataQuery, DataManager.UserAuth)
            Finally
                ts.Close()
            End Try
        End If

        For Each dto In dtoList
            Dim newDBO As InventoryAdjustDtl = Me.NewInventoryAdjustDtl(False)
            newDBO.LoadDataFromDto(dto)

        Next
    End Sub
#End Region

    ' load the collection with all the data for all the child objects
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ' remove any items in the list
        ' as we are doing a full query of the database.
        Me.ClearItems()

        Dim eds = DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoInventoryAdjustDtl
        If eds IsNot Nothing Then
            dtoList = eds.GetInventoryAdjustDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim ts As PosBeServiceClient = DataManager.DataService
            ' CInt rounds a fractional Id to the nearest even integer, so 2.5 becomes 2 and 3.5
            ' becomes 4, and values outside the Int32 range throw OverflowException; the emitter
            ' path passes the Decimal unchanged.
            Try
                dtoList = ts.GetInventoryAdjustDtlWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                ts.Close()
            End Try
        End If
        For Each dto In dtoList
            Dim newDBO As InventoryAdjustDtl = Me.NewInventoryAdjustDtl(False)
            newDBO.LoadDataFromDto(dto)

        Next

    End Sub

    Public Overrides Sub Update()
        Dim uplist As New List(Of dtoInventoryAdjustDtl)
        ' Changed or inserted members and all deleted items go out in one batch; unchanged members
        ' are not sent.
        uplist.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        uplist.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))

        Dim eds = DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoInventoryAdjustDtl
        If eds IsNot Nothing Then
            dtoList = eds.UpdateInventoryAdjustDtls(uplist.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim ts As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = ts.UpdateInventoryAdjustDtls(uplist.ToArray, DataManager.UserAuth)
            Finally
                ts.Close()
            End Try
        End If
        ' Results are matched back by DtoGUID, so the GUIDs sent must be the ones the service
        ' returns.
        MergeDtos(dtoList)

    End Sub


    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoInventoryAdjustDtl)

        For Each dto In dtoList
            With dto
                ' A returned dto marked deleted only drops the matching entry from DeletedItems;
                ' it never adds a member.
                If .IsDeleted() Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dBo As InventoryAdjustDtl = Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                    dBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ' return the member matching on a GUID
    ' This is used when loading the data returned from an update call
    ' This resolves any duplicate updates if they are made
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As InventoryAdjustDtl


        Dim result As InventoryAdjustDtl = Nothing
        ' The first member in list order with this GUID wins; if there is none, a new member
        ' without defaults is appended, so every non-deleted returned dto ends up in the list.
        Dim q = From s In Me Where s.DtoGUID = g Select s
        If q IsNot Nothing AndAlso q.Count > 0 Then
            result = q(0)
        Else
            result = Me.NewInventoryAdjustDtl(False)
        End If

        Return result

    End Function

    ' remove any records from the deleted collection that match the incoming GUID.
    ' This is called when we are processing the merge list,
    ' But the record has actually been deleted 
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        Dim idx As Integer
        ' Scanning backwards and returning on the first hit removes only the last deleted entry
        ' with this GUID; if none matches, nothing changes.
        For idx = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(idx).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(idx)
                Return
            End If
        Next
    End Sub


    Public Function GetClone() As InventoryAdjustDtlCollection
        ' The clone keeps the DataManager field and the parent, so a clone of a parent-owned list
        ' still finds its DataManager. DeletedItems are not copied.
        Dim clone As New InventoryAdjustDtlCollection(m_DataManager)
        clone.m_ParentInventoryAdjust = m_ParentInventoryAdjust
        For Each f In Me
            clone.Add(f.GetClone)
        Next
        Return clone
    End Function


End Class
#End Region
