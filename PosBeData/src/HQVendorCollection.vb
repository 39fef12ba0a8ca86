' Binds a list of HQVendor items to the back-end service for loading, saving and copying. A load
' wipes the list, fetches dtos with the DataManager's client and credentials, and adds one item
' per dto without defaults. Saving gathers changed, inserted and deleted items into one update
' call, then MergeDtos reconciles the reply against current items by DtoGUID. Items are always
' made through NewHQVendor, which sets ParentList to this collection before adding them.
Imports System.ServiceModel
Imports PosCommon
Imports GalriVik
Imports Emitter
Public Class HQVendorCollection
    Inherits BindingListView(Of HQVendor)
    'i moved this into the collection because it is supposed to persist across instancess of the grid
    'in our library its just a query that was used last
    Private m_QueryHelper As New HQVendorQueryHelper
    Private m_OrderByField As String = "" '(for ordering by passed in fieldname)

    Dim m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Whatever adds a row through the binding list lands here, giving the row a new DtoGUID and
    ''' its defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewHQVendor()
    End Function
    Public Function NewHQVendor() As HQVendor
        Return NewHQVendor(True)
    End Function
    ''' <summary>
    ''' Items loaded from a dto take their GUID from LoadDataFromDto, so defaults are only loaded
    ''' when LoadDefaults is True.
    ''' </summary>
    Public Function NewHQVendor(ByVal LoadDefaults As Boolean) As HQVendor
        Dim dbo As New HQVendor
        dbo.ParentList = Me

        If LoadDefaults = True Then
            dbo.DtoGUID = System.Guid.NewGuid
            dbo.LoadDefaults()
        End If
        Me.Add(dbo)
        Return dbo
    End Function
    Public ReadOnly Property Query As HQVendorQueryHelper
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
        Me.ClearItems()

        ' The client is closed after success and aborted before rethrowing on any error, so a
        ' failed call stops the method before any item is added.
        Dim proxy As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQVendor = Nothing
        Try
            dtoList = proxy.GetHQVendors(Me.Query.DataQuery, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        For Each dto In dtoList
            NewHQVendor(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim proxy As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQVendor = Nothing
        Try
            ' Same flow as the query load, except the server is asked for one Id with its details.
            dtoList = proxy.GetHQVendorWithDetails(Id, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        For Each dto In dtoList
            NewHQVendor(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim updateDtos As New List(Of dtoHQVendor)
        ' The batch is live items that report HasChanges or IsInserted, followed by every item
        ' still held in DeletedItems.
        updateDtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        updateDtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim proxy As PosBeServiceClient = m_DataManager.DataService

        Dim dtoList() As PosCommon.dtoHQVendor = Nothing
        Try
            dtoList = proxy.UpdateHQVendors(updateDtos.ToArray, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        MergeDtos(dtoList)
    End Sub


    ''' <summary>
    ''' Example: if the reply holds two dtos, one flagged IsDeleted, that one is removed from
    ''' DeletedItems by GUID and the other refreshes its matching item or is appended as a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoHQVendor)
        For Each dto In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As HQVendor
        'find a match in our collection?
        Dim result As HQVendor = Nothing
        ' If no item carries the GUID, a blank item is appended and returned for the caller to
        ' fill.
        Dim c = From s In Me Where s.DtoGUID = g Select s
        If Not c Is Nothing AndAlso c.Count > 0 Then
            result = c(0)
        Else
            'add brand new object
            result = Me.NewHQVendor(False)
        End If

        Return result
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Searches from the last entry backward and stops after removing the first entry whose
        ' DtoGUID matches.
        For x = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As HQVendorCollection
        ' Builds an independent list of item clones bound to the same DataManager, without copying
        ' the query helper or order field.
        Dim cln As New HQVendorCollection(Me.m_DataManager)
        For Each dbo In Me
            cln.Add(dbo.GetClone)
        Next
        Return cln
    End Function
End Class
