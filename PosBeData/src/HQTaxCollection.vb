' Keeps a bindable list of HQTax items in step with the back-end service, loading, saving and
' cloning them. Each load clears the list, fetches dtos through the DataManager's service client
' and wraps each dto in an item built without defaults. Update sends the changed, inserted and
' deleted items in one call, then folds the returned dtos back in by DtoGUID. Every item is
' created through NewHQTax, which points its ParentList at this collection before adding it. The
' service calls read the client and UserAuth from the DataManager given to the first constructor.
Imports System.ServiceModel
Imports PosCommon
Imports GalriVik
Imports Emitter
Public Class HQTaxCollection
    Inherits BindingListView(Of HQTax)
    'i moved this into the collection because it is supposed to persist across instancess of the grid
    'in our library its just a query that was used last
    Private m_QueryHelper As New HQTaxQueryHelper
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
    ''' Rows added through the binding list, such as a grid's new row, come through here, so they
    ''' get a fresh DtoGUID and defaults like any other new item.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewHQTax()
    End Function
    Public Function NewHQTax() As HQTax
        Return NewHQTax(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False the item gets no GUID or defaults, because the loaders and MergeDtos
    ''' fill it from a dto right after; True is for items the user creates.
    ''' </summary>
    Public Function NewHQTax(ByVal LoadDefaults As Boolean) As HQTax
        Dim dbo As New HQTax
        dbo.ParentList = Me

        If LoadDefaults = True Then
            dbo.DtoGUID = System.Guid.NewGuid
            dbo.LoadDefaults()
        End If
        Me.Add(dbo)
        Return dbo
    End Function
    Public ReadOnly Property Query As HQTaxQueryHelper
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

        ' The client is closed after a successful call and aborted on any failure before the
        ' exception is rethrown, so the loop below runs only when a reply came back.
        Dim proxy As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQTax = Nothing
        Try
            dtoList = proxy.GetHQTaxs(Me.Query.DataQuery, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        For Each dto In dtoList
            NewHQTax(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim proxy As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoHQTax = Nothing
        Try
            dtoList = proxy.GetHQTaxWithDetails(Id, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        For Each dto In dtoList
            NewHQTax(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim updateDtos As New List(Of dtoHQTax)
        ' Changed or inserted live items and every entry in DeletedItems go to the server together
        ' in one array.
        updateDtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        updateDtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim proxy As PosBeServiceClient = m_DataManager.DataService

        Dim dtoList() As PosCommon.dtoHQTax = Nothing
        Try
            dtoList = proxy.UpdateHQTaxs(updateDtos.ToArray, m_DataManager.UserAuth)
            proxy.Close()
        Catch
            proxy.Abort()
            Throw
        End Try
        MergeDtos(dtoList)
    End Sub


    ''' <summary>
    ''' Example: a reply with one deleted dto and two others drops the matching entry from
    ''' DeletedItems, refreshes the item whose DtoGUID equals the second, and appends a new item for
    ''' the third if no item carries its GUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoHQTax)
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As HQTax
        'find a match in our collection?
        Dim result As HQTax = Nothing
        Dim c = From s In Me Where s.DtoGUID = g Select s
        If Not c Is Nothing AndAlso c.Count > 0 Then
            result = c(0)
        Else
            'add brand new object
            result = Me.NewHQTax(False)
        End If

        Return result
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks backward and stops at the first match, so at most one pending delete is removed
        ' per GUID.
        For x = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares this collection's DataManager but holds clones of each item; the query
    ''' helper and order field start fresh.
    ''' </summary>
    Public Function GetClone() As HQTaxCollection
        Dim cln As New HQTaxCollection(Me.m_DataManager)
        For Each dbo In Me
            cln.Add(dbo.GetClone)
        Next
        Return cln
    End Function
End Class
