''' <summary>
''' Holds OpenVendorInvoiceItem rows, loads them from a data service and writes changes back in one
''' batch. Loading clears the list and rebuilds it from DTOs fetched either by the configured query
''' or by an Id. Update gathers the changed, inserted and deleted rows, sends them, and passes the
''' reply to MergeDtos, which matches the DTOs to members by DtoGUID. Every service call uses
''' EmitterDataService when the DataManager has one and otherwise DataService, closed in a Finally
''' block.
''' </summary>
Public Class OpenVendorInvoiceItemCollection
    Inherits GalriVik.BindingListView(Of OpenVendorInvoiceItem)

    Private m_QueryHelper As New PosCommon.OpenVendorInvoiceItemQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Event UpdateTotals()
#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataManager() As DataManager
        Get
            ' Only the constructor taking a DataManager sets this; every load and update method
            ' dereferences m_DataManager, so a list from the parameterless constructor cannot load
            ' or save.
            Return m_DataManager
        End Get

    End Property

#End Region
#Region "Methods"

    Protected Overloads Overrides Function AddNewCore() As Object
        ' Sends the base list's AddNew path through NewOpenVendorInvoiceItem, so each such item
        ' gets a fresh GUID and defaults and joins the list at once.
        Return NewOpenVendorInvoiceItem()

    End Function

    Public Function NewOpenVendorInvoiceItem() As OpenVendorInvoiceItem
        Return NewOpenVendorInvoiceItem(True)

    End Function

    Public Function NewOpenVendorInvoiceItem(LoadDefaults As Boolean) As OpenVendorInvoiceItem
        ' With LoadDefaults False, no GUID or defaults are assigned; the load and merge paths rely
        ' on this and then fill the item from a DTO. The item is added to the list here, so
        ' callers do not add it themselves.
        Dim newObj As OpenVendorInvoiceItem = New OpenVendorInvoiceItem()
        newObj.ParentList = Me
        If LoadDefaults Then
            newObj.DtoGUID = Guid.NewGuid
            newObj.LoadDefaults()
        End If
        Me.Add(newObj)
        Return newObj
    End Function
    Public ReadOnly Property Query As PosCommon.OpenVendorInvoiceItemQueryHelper
        Get
            ' LoadDataUsingQuery sends this helper's DataQuery, so set its criteria before
            ' loading.
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property


    Public Sub LoadDataUsingQuery()
        ' The list is emptied before fetching, so a service failure leaves it empty.
        Me.ClearItems()
        Dim jOVIIs As PosCommon.dtoOpenVendorInvoiceItem()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            ' The emitter result is converted with ToArray, and this branch closes nothing.
            jOVIIs = m_DataManager.EmitterDataService.GetOpenVendorInvoiceItems(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    jOVIIs = .GetOpenVendorInvoiceItems(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    ' Finally closes DataService even if the fetch throws.
                    .Close()
                End Try
            End With
        End If

        For Each j As PosCommon.dtoOpenVendorInvoiceItem In jOVIIs
            Me.NewOpenVendorInvoiceItem(False).LoadDataFromDto(j)
        Next
    End Sub


    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim jOVIIs As PosCommon.dtoOpenVendorInvoiceItem()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            jOVIIs = m_DataManager.EmitterDataService.GetOpenVendorInvoiceItemWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    jOVIIs = .GetOpenVendorInvoiceItemWithDetails(Id, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each j As PosCommon.dtoOpenVendorInvoiceItem In jOVIIs
            NewOpenVendorInvoiceItem(False).LoadDataFromDto(j)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim d As New List(Of PosCommon.dtoOpenVendorInvoiceItem)
        ' The reply to one batch holding every flagged member and every DeletedItems entry is
        ' merged back by GUID; a list with no changes still sends an empty array.
        d.AddRange(From s As OpenVendorInvoiceItem In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        d.AddRange(From dBo As OpenVendorInvoiceItem In DeletedItems Select dBo.GetDto)
        Dim js() As PosCommon.dtoOpenVendorInvoiceItem
        If m_DataManager.EmitterDataService IsNot Nothing Then
            js = m_DataManager.EmitterDataService.UpdateOpenVendorInvoiceItems(d.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    js = .UpdateOpenVendorInvoiceItems(d.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        MergeDtos(js)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoOpenVendorInvoiceItem)
        For Each dto As PosCommon.dtoOpenVendorInvoiceItem In dtoList
            With dto
                If .IsDeleted Then
                    ' A returned deletion leaves DeletedItems, so the next Update does not repeat
                    ' it.
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' Any other DTO updates the member whose DtoGUID matches, or is appended as a
                    ' new member when none does.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As OpenVendorInvoiceItem
        Dim j As OpenVendorInvoiceItem = Nothing
        Dim Q = From s As OpenVendorInvoiceItem In Me Where s.DtoGUID = g Select s
        ' If GUIDs repeat, the first member in list order is the one updated.
        If Q IsNot Nothing AndAlso Q.Count > 0 Then
            j = Q(0)
        Else
            j = NewOpenVendorInvoiceItem(False)
        End If
        Return j
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        Dim i As Integer

        ' Walks from the end and removes only the last entry with that GUID; an unknown GUID
        ' removes nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    Public Function GetClone() As OpenVendorInvoiceItemCollection
        Dim l As New OpenVendorInvoiceItemCollection(m_DataManager)
        For Each j As OpenVendorInvoiceItem In Me
            ' Each clone is added with Add, so this method assigns it neither a ParentList nor a
            ' GUID.
            l.Add(j.GetClone)
        Next
        Return l
    End Function

#End Region

End Class
