' Holds the rows of the customer sales by sales person report as a bindable list and moves them to
' and from the back end as dtos. LoadDataUsingQuery replaces the contents with rows matching the
' Query helper. Update sends changed, inserted and deleted rows, then merges the returned dtos
' back by DtoGUID. Both calls read the EmitterDataService, DataService and UserAuth from the
' DataManager given to the constructor, and prefer the emitter service when it is present. Items
' are created through the New... factory, so each has its ParentList set before it is added.
Imports System.ComponentModel
Imports GalriVik

''' <summary>
''' List of V_CustomerSalesBySalesPersonReports that is bound to user interface controls.
''' </summary>
Public Class V_CustomerSalesBySalesPersonReportCollection
    Inherits BindingListView(Of V_CustomerSalesBySalesPersonReport)
    ''' <summary>
    ''' LoadDataUsingQuery and Update dereference this DataManager, so a collection built with the
    ''' parameterless constructor cannot call them.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' A bound control's add-new action goes through the defaulting overload, so a row added from
    ''' the grid gets a fresh GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerSalesBySalesPersonReport()
    End Function

    Public Function NewV_CustomerSalesBySalesPersonReport() As V_CustomerSalesBySalesPersonReport
        Return NewV_CustomerSalesBySalesPersonReport(True)
    End Function

    ''' <summary>
    ''' Loaders pass False because the dto about to be loaded carries the item's GUID, while True
    ''' assigns a new GUID and runs LoadDefaults. Either way the item is added to this list before
    ''' it is returned.
    ''' </summary>
    Public Function NewV_CustomerSalesBySalesPersonReport(ByVal LoadDefaults As Boolean) As V_CustomerSalesBySalesPersonReport
        Dim newItem As New V_CustomerSalesBySalesPersonReport
        newItem.ParentList = Me
        If LoadDefaults Then

            newItem.DtoGUID = System.Guid.NewGuid
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)
        Return newItem
    End Function

    Private m_QueryHelper As New PosCommon.V_CustomerSalesBySalesPersonReportQueryHelper
    Public ReadOnly Property Query As PosCommon.V_CustomerSalesBySalesPersonReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Private m_OrderByField As String = ""
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim de As EmitterDataService = m_DataManager.EmitterDataService

        Dim dtoList() As PosCommon.dtoV_CustomerSalesBySalesPersonReport
        If de IsNot Nothing Then
            ' The emitter result is turned into an array with ToArray, whereas the service client
            ' below already returns an array.
            dtoList = de.GetV_CustomerSalesBySalesPersonReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = s.GetV_CustomerSalesBySalesPersonReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' Closing in Finally releases the client even when the call throws. The exception
                ' still propagates, and because ClearItems has already run, the list is left
                ' empty.
                s.Close()
            End Try
        End If

        For Each dto In dtoList
            Me.NewV_CustomerSalesBySalesPersonReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim createUpdateList As New List(Of PosCommon.dtoV_CustomerSalesBySalesPersonReport)
        createUpdateList.AddRange((From s In Me
                               Where s.HasChanges Or s.IsInserted
                               Select s.GetDto))
        createUpdateList.AddRange((From dBo In Me.DeletedItems
                               Select dBo.GetDto))

        Dim de As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoV_CustomerSalesBySalesPersonReport
        If de IsNot Nothing Then
            dtoList = de.UpdateV_CustomerSalesBySalesPersonReports(createUpdateList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = s.UpdateV_CustomerSalesBySalesPersonReports(createUpdateList.ToArray, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub

    ''' <summary>
    ''' Dtos marked deleted only drop the matching pending entry from DeletedItems. Any other dto
    ''' reloads the item with the same GUID or, if there is none, a newly added item. For example, a
    ''' returned dto for an item inserted with GUID A reloads that same item, while a deleted dto
    ''' for GUID B clears B from DeletedItems.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoV_CustomerSalesBySalesPersonReport())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim o As V_CustomerSalesBySalesPersonReport = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    o.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' searches existing collection for dto with a matching GUID. 
    ''' If a matching dto is NOT found a new 
    ''' dbo V_CustomerSalesBySalesPersonReport is Added to the collection.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_CustomerSalesBySalesPersonReport
        Dim returnV_CustomerSalesBySalesPersonReport As V_CustomerSalesBySalesPersonReport = Nothing

        Dim r = (From s As V_CustomerSalesBySalesPersonReport In Me _
                 Where s.DtoGUID = g _
                 Select s)

        If r IsNot Nothing AndAlso r.Count > 0 Then
            returnV_CustomerSalesBySalesPersonReport = r(0)
        Else
            returnV_CustomerSalesBySalesPersonReport = NewV_CustomerSalesBySalesPersonReport(False)
        End If

        Return returnV_CustomerSalesBySalesPersonReport
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerSalesBySalesPersonReportCollection
        Dim clone As New V_CustomerSalesBySalesPersonReportCollection(m_DataManager)

        For Each it As V_CustomerSalesBySalesPersonReport In Me
            clone.Add(it.GetClone)
        Next

        Return clone
    End Function

End Class
