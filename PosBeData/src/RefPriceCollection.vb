' Holds RefPrice objects that bind to the UI and round-trip through a data service. Both load
' methods empty the list and add one item per returned DTO. Update posts pending changes and
' merges the service's answer back, matching items by DtoGUID. NewRefPrice is the one place items
' are created, setting ParentList before Add, and the DataManager given to the constructor
' provides the service and UserAuth.
Imports GalriVik
Imports PosCommon

Public Class RefPriceCollection
    Inherits GalriVik.BindingListView(Of RefPrice)
#Region "Private Props"
    Private m_QueryHelper As New RefPriceQueryHelper
    ''' <summary>
    ''' Starts empty here, unlike the Name_TX default in the sibling collections.
    ''' </summary>
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
#End Region

#Region "Public Props"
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
#End Region

#Region "New RefPrice"
    ''' <summary>
    ''' Binding-created rows go through NewRefPrice(True) and so receive a new GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefPrice()
    End Function
    Public Function NewRefPrice() As RefPrice
        Return NewRefPrice(True)
    End Function
    ''' <summary>
    ''' Passing False skips GUID and defaults, which suits loading because LoadDataFromDto supplies
    ''' both.
    ''' </summary>
    Public Function NewRefPrice(ByVal LoadDefaults As Boolean) As RefPrice
        Dim dBo As RefPrice = New RefPrice
        dBo.ParentList = Me
        If LoadDefaults = True Then
            dBo.DtoGUID = Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function
#End Region

#Region "Load"
    Public ReadOnly Property Query() As RefPriceQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Rows are added only after the whole DTO array has arrived; if the call throws, the list
    ''' stays empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim eds = m_DataManager.EmitterDataService
        Dim dtos() As dtoRefPrice
        If eds IsNot Nothing Then
            dtos = eds.GetRefPrices(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim client = m_DataManager.DataService
            Try
                dtos = client.GetRefPrices(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If

        For Each dto As dtoRefPrice In dtos
            NewRefPrice(False).LoadDataFromDto(dto)
        Next
    End Sub
#End Region

#Region "Load with details"
    ''' <summary>
    ''' Ignores the EmitterDataService and always opens a DataService client, closing it in Finally.
    ''' CInt rejects a non-numeric Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim dtos() As PosCommon.dtoRefPrice
        Dim client = m_DataManager.DataService
        Try
            dtos = client.GetRefPriceWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            client.Close()
        End Try
        For Each dto As dtoRefPrice In dtos
            NewRefPrice(False).LoadDataFromDto(dto)
        Next
    End Sub
#End Region

#Region "Update"
    ''' <summary>
    ''' Unchanged items are not sent, but every entry in DeletedItems is, so one edit plus two
    ''' deletions sends three DTOs.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoRefPrice)
        dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        dtoList.AddRange(DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim eds = m_DataManager.EmitterDataService
        Dim resultDtos() As dtoRefPrice
        If eds IsNot Nothing Then
            resultDtos = eds.UpdateRefPrices(dtoList.ToArray(), m_DataManager.UserAuth).ToArray
        Else
            Dim client = m_DataManager.DataService()
            Try
                resultDtos = client.UpdateRefPrices(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If

        MergeDtos(resultDtos)

    End Sub
#End Region

#Region "Merge Dto's"

    ''' <summary>
    ''' Deleted DTOs clear the matching entry from DeletedItems; all others update the item with the
    ''' same DtoGUID, or add one when no item has it.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoRefPrice)

        For Each dto As dtoRefPrice In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dBo = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dBo.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first item whose DtoGUID equals g; otherwise it appends an item without
    ''' defaults, which the caller then loads.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefPrice
        Dim dBo As RefPrice = Nothing
        Dim results = From s In Me Where s.DtoGUID = g Select s
        If results IsNot Nothing AndAlso results.Count > 0 Then
            dBo = results(0)
        Else
            dBo = NewRefPrice(False)
        End If
        Return dBo
    End Function

    ''' <summary>
    ''' Only the match nearest the end is removed, and a missing GUID does nothing.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Go through the deleted items collection backwards and delete the object with the matching Id
        ' We have to do it this way not to break any foreach loops that may be external to this library
        For j As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(j).DtoGUID = g Then
                DeletedItems.RemoveAt(j)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Create copy"
    ''' <summary>
    ''' Builds a separate list on the same DataManager from each live item's GetClone; deleted items
    ''' stay behind.
    ''' </summary>
    Public Function GetClone() As RefPriceCollection
        Dim newCollection = New RefPriceCollection(m_DataManager)
        For Each dBo As RefPrice In Me
            newCollection.Add(dBo.GetClone)
        Next
        Return newCollection
    End Function
#End Region

End Class
