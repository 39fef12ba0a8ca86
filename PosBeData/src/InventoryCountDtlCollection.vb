' Holds the bindable detail lines of an inventory count, and loads and saves them through the
' back-end service in the same way as the count list. A list is either given its own DataManager
' or created for a parent InventoryCount. In the second case, the DataManager is found through the
' parent's list on each use. Loads clear the list and rebuild the lines from DTOs, and Update
' sends changed, inserted and deleted lines in one batch, then merges the returned DTOs by
' DtoGUID. GetClone gives a copy of the current lines for the same parent.
Imports PosCommon
Imports GalriVik

Public Class InventoryCountDtlCollection
    Inherits BindingListView(Of InventoryCountDtl)


#Region "Fields declarations"
    Private m_QueryHelper As New InventoryCountDtlQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' Set by the parent constructor and copied by GetClone; it is Nothing for lists built with a
    ''' DataManager.
    ''' </summary>
    Private m_ParentInventoryCount As InventoryCount
#End Region

#Region "Constructor"

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager unset, so the DataManager property takes it from the parent's list.
    ''' </summary>
    Sub New(ByVal parentO As InventoryCount)
        m_ParentInventoryCount = parentO
    End Sub

    Sub New()

    End Sub


#End Region

#Region "public properties"

    ''' <summary>
    ''' Needs either its own DataManager or a parent whose ParentList has one; with neither, as
    ''' after the parameterless constructor, reading it fails. The fallback is read each time, so
    ''' the lines follow whatever list the parent belongs to at that moment.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentInventoryCount.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Public ReadOnly Property ParentInventoryCount() As InventoryCount
        Get
            Return m_ParentInventoryCount
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Rows added through data binding get a GUID and defaults just like lines created in code.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewInventoryCountDtl()
    End Function

    Public Function NewInventoryCountDtl() As InventoryCountDtl
        Return NewInventoryCountDtl(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False, the line gets no GUID or defaults, which suits lines about to be
    ''' filled from a DTO; in both cases its ParentList is set to this list and it is appended.
    ''' </summary>
    Public Function NewInventoryCountDtl(ByVal LoadDefaults As Boolean) As InventoryCountDtl
        Dim dBo As New InventoryCountDtl
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        Add(dBo)
        Return dBo
    End Function

#Region "Query helper"
    Public ReadOnly Property Query() As InventoryCountDtlQueryHelper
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
#End Region

    Public Sub LoadDataUsingQuery()
        ' The list is cleared before fetching, so a failed call leaves it empty.
        ClearItems()
        Dim ds As EmitterDataService = DataManager.EmitterDataService
        Dim dtoList() As dtoInventoryCountDtl
        If ds IsNot Nothing Then
            dtoList = ds.GetInventoryCountDtls(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            ' The client is closed in Finally even when the call throws, and the exception still
            ' propagates.
            Try
                dtoList = svc.GetInventoryCountDtls(Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each dto As dtoInventoryCountDtl In dtoList
            NewInventoryCountDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Fetches by Id and replaces the whole contents with the returned lines, using the same
    ''' service choice as LoadDataUsingQuery.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ClearItems()
        Dim ds As EmitterDataService = DataManager.EmitterDataService
        Dim dtoList() As dtoInventoryCountDtl
        If ds IsNot Nothing Then
            dtoList = ds.GetInventoryCountDtlWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svc.GetInventoryCountDtlWithDetails(Id, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each dto As dtoInventoryCountDtl In dtoList
            NewInventoryCountDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()

        Dim dtoList As New System.Collections.Generic.List(Of dtoInventoryCountDtl)

        ' Only lines with changes or lines not yet inserted are sent, along with every line in
        ' DeletedItems; for example, one edited line and one removed line go as two DTOs.
        dtoList.AddRange(From s In Me
                             Where s.HasChanges = True Or s.IsInserted
                             Select s.GetDto)

        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)

        Dim ds As EmitterDataService = DataManager.EmitterDataService
        Dim cachedList() As dtoInventoryCountDtl
        If ds IsNot Nothing Then
            cachedList = ds.UpdateInventoryCountDtls(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService
            Try
                cachedList = svc.UpdateInventoryCountDtls(dtoList.ToArray, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        MergeDtos(cachedList)
    End Sub

    ''' <summary>
    ''' Deleted DTOs clear the matching entry from DeletedItems. Other DTOs refresh the line with
    ''' the same GUID, or a newly appended line, so values set by the server come back into the
    ''' list.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoInventoryCountDtl)
        For Each dto As dtoInventoryCountDtl In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dBo As InventoryCountDtl = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As InventoryCountDtl
        Dim retVal As InventoryCountDtl = Nothing
        ' If several lines share the GUID, the first in list order is returned; when nothing
        ' matches, a new line is appended without defaults.
        Dim matching = From s In Me
                        Where s.DtoGUID = g
                        Select s

        If matching IsNot Nothing AndAlso matching.Count > 0 Then
            retVal = matching(0)
        Else
            retVal = NewInventoryCountDtl(False)
        End If

        Return retVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one entry, the last one with the GUID.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            Dim dbo As InventoryCountDtl = DeletedItems(i)
            If dbo.DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' The clone keeps m_DataManager and the parent (so a clone of a parent-owned list still finds
    ''' its DataManager), and copies current lines only. DeletedItems are not carried over.
    ''' </summary>
    Public Function GetClone() As InventoryCountDtlCollection
        Dim newO = New InventoryCountDtlCollection(m_DataManager)
        newO.m_ParentInventoryCount = m_ParentInventoryCount
        For Each dBo In Me
            ' Each line is copied with its own GetClone and added with Add rather than
            ' NewInventoryCountDtl, so no GUID or defaults are assigned to the copies here.
            newO.Add(dBo.GetClone())
        Next
        Return newO
    End Function
End Class
